Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Timer1 = New System.Windows.Forms.Timer(components)
        PicOnScreen1 = New PictureBox()
        PicOnScreen2 = New PictureBox()
        PicJikiSelect01_01 = New PictureBox()
        PicJikiSelect01_02 = New PictureBox()
        PicJikiSelect01_03 = New PictureBox()
        PicBack0_0_0 = New PictureBox()
        PicBack1_0_0 = New PictureBox()
        PicBack2_0_0 = New PictureBox()
        PicJiki1_1 = New PictureBox()
        PicJiki1_2 = New PictureBox()
        PicJiki1_3 = New PictureBox()
        PicMyshot1yg = New PictureBox()
        PicMyshot1ygb = New PictureBox()
        PicMyshot1ygy = New PictureBox()
        PicBack0_0_0_FrObj1_0_1 = New PictureBox()
        PicBack0_0_0_FrObj0_0_1 = New PictureBox()
        PicBack0_0_0_FrObj3_0_1 = New PictureBox()
        picBack0_0_0_FrObj0_0_2 = New PictureBox()
        PicBack0_0_0_FrObj0_0_3 = New PictureBox()
        PicMyshot1y_R1_1 = New PictureBox()
        PicZbak5b = New PictureBox()
        PicZbak5bb = New PictureBox()
        PicTeki1_0_1 = New PictureBox()
        PicTeki1_0_2 = New PictureBox()
        PicTeki1_0_3 = New PictureBox()
        PicBack_0_0_0_Obj0_0_1 = New PictureBox()
        PicBack_0_0_0_Obj0_0_1_bs0 = New PictureBox()
        PicBack_0_0_0_Obj0_0_2_bs0 = New PictureBox()
        PicBack_0_0_0_Obj0_0_2 = New PictureBox()
        PicBf1_0_1_Ptn0_0_1 = New PictureBox()
        PicBf2_0_1_Ptn0_0_1 = New PictureBox()
        PicBack_0_0_0_Obj0_0_3 = New PictureBox()
        PicBack_0_0_0_Obj0_0_3_bs0 = New PictureBox()
        PicBack_0_0_0_Obj0_0_4 = New PictureBox()
        PicBack_0_0_0_Obj0_0_4_bs0 = New PictureBox()
        PicBf3_0_1_Ptn0_0_1 = New PictureBox()
        PicBack_0_0_0_Obj0_0_5 = New PictureBox()
        PicBack_0_0_0_Obj0_0_5_bs0 = New PictureBox()
        PicBack_0_0_0_Obj0_0_6 = New PictureBox()
        PicBack_0_0_0_Obj0_0_6_bs0 = New PictureBox()
        PicBf4_0_1_Ptn0_0_1 = New PictureBox()
        picBack_0_0_0_Obj0_0_7 = New PictureBox()
        PicBack_0_0_0_Obj0_0_7_bs0 = New PictureBox()
        PicBf5_0_1_Ptn0_0_1 = New PictureBox()
        PicBack_0_0_0_Obj0_0_8 = New PictureBox()
        PicBack_0_0_0_Obj0_0_8_bs0 = New PictureBox()
        PicBf6_0_1_Ptn0_0_1 = New PictureBox()
        PicBack_0_0_0_Obj0_0_10 = New PictureBox()
        PicBack_0_0_0_Obj0_0_10_bs0 = New PictureBox()
        PicBack_0_0_0_Obj0_0_9 = New PictureBox()
        PicBack_0_0_0_Obj0_0_9_bs0 = New PictureBox()
        PicBf7_0_1_Ptn0_0_1 = New PictureBox()
        PicBf8_0_1_Ptn0_0_1 = New PictureBox()
        PicBf9_0_1_Ptn0_0_1 = New PictureBox()
        PicBf10_0_1_Ptn0_0_1 = New PictureBox()
        PicB_Laser0_0_1_Ptn0_0_1 = New PictureBox()
        PicS_V_h_0_0_1 = New PictureBox()
        PicS_V_h_0_0_2 = New PictureBox()
        PicS_V_h_0_0_3 = New PictureBox()
        PicS_V_h_0_0_4 = New PictureBox()
        PicS_V_h_0_0_5 = New PictureBox()
        PicS_V_h_0_0_6 = New PictureBox()
        PicTitle01 = New PictureBox()
        PicTitle02 = New PictureBox()
        PicTeki1_0_4 = New PictureBox()
        PicTeki1_0_5 = New PictureBox()
        PicTitle03 = New PictureBox()
        PicTitle04 = New PictureBox()
        PicTitle05 = New PictureBox()
        PicTitle06 = New PictureBox()
        PicB_Back_F_Laser0_0_1_Ptn0_0_1 = New PictureBox()
        PicTeki1_0_6 = New PictureBox()
        PicTeki1_0_7 = New PictureBox()
        PicTeki1_0_8 = New PictureBox()
        PicTeki1_0_9 = New PictureBox()
        PicItem1_0 = New PictureBox()
        PicItem1_1 = New PictureBox()
        PicJiki1_1_Kou1_1_1 = New PictureBox()
        PicJiki1_2_Kou1_1_1 = New PictureBox()
        PicJiki1_3_Kou1_1_1 = New PictureBox()
        PicJ_L_1_1 = New PictureBox()
        PicJ_L_1_2 = New PictureBox()
        PicJ_L_1_3 = New PictureBox()
        PicLockMk1_1 = New PictureBox()
        PicLockMk1_2 = New PictureBox()
        PicLockMk1_3 = New PictureBox()
        PicMyshot1ygmb = New PictureBox()
        PicLockPn1_1 = New PictureBox()
        PicLockPn2_1 = New PictureBox()
        PicLockPn3_1 = New PictureBox()
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1 = New PictureBox()
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1 = New PictureBox()
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1 = New PictureBox()
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1 = New PictureBox()
        PicStageNo1_1 = New PictureBox()
        PicStart1_1 = New PictureBox()
        PicWarning1_1 = New PictureBox()
        PicClear1_1 = New PictureBox()
        PicNext1_1 = New PictureBox()
        PicClearAll1_1 = New PictureBox()
        PicNextEnd1_1 = New PictureBox()
        PicFinalWarning1_1 = New PictureBox()
        PicStaff1_1 = New PictureBox()
        PicOverAll1_1 = New PictureBox()
        PicScore1_1 = New PictureBox()
        PicRanking1_1 = New PictureBox()
        PicKiroku1_1 = New PictureBox()
        PicKirokuHyou1_1 = New PictureBox()
        PicCd_Im_0_3 = New PictureBox()
        PicCd_Im_0_4 = New PictureBox()
        PicLayerImage1_1 = New PictureBox()
        PicEnd1_1 = New PictureBox()
        PicPanel0_0_0_FrObj0_0_1 = New PictureBox()
        PicBack0_0_0_Txt0_0_0 = New PictureBox()
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1 = New PictureBox()
        PicBack0_0_0_f0_0_0 = New PictureBox()
        PicRaystar1 = New PictureBox()
        PicRaystar1_hn1 = New PictureBox()
        PicJiki1_1_L_Kou1_1_1 = New PictureBox()
        PicJiki1_2_L_Kou1_1_1 = New PictureBox()
        PicJiki1_3_L_Kou1_1_1 = New PictureBox()
        PicStartText1_0 = New PictureBox()
        PicStartText1_1 = New PictureBox()
        PicGoodLuck1_1 = New PictureBox()
        PicMyshot1ygr_s = New PictureBox()
        PicB_Laser0_0_1_Fs0_0_1 = New PictureBox()
        PicBf4_0_1_Ptn0_0_1_tj = New PictureBox()
        PicBf5_0_1_Ptn0_0_1_tj = New PictureBox()
        PicBf7_0_1_Ptn0_0_1_tj = New PictureBox()
        PicBf8_0_1_Ptn0_0_1_tj = New PictureBox()
        PicBf9_0_1_Ptn0_0_1_tj = New PictureBox()
        PicBf2_0_1_Ptn0_0_1_tj = New PictureBox()
        PicBf6_0_1_Ptn0_0_1_tj = New PictureBox()
        PicBf3_0_1_Ptn0_0_1_tj = New PictureBox()
        PicJbk1_1_0 = New PictureBox()
        PicJbk1_1_0_Bkf1_1_0 = New PictureBox()
        PicMyshot1y_R1_1_e1_1 = New PictureBox()
        PicJiki1_1_S_Bf1_1 = New PictureBox()
        PicJiki1_2_S_Bf1_1 = New PictureBox()
        PicJiki1_3_S_Bf1_1 = New PictureBox()
        PicJiki1_1_S_Bf1_1_Bkf1_1 = New PictureBox()
        PicJiki1_2_S_Bf1_1_Bkf1_1 = New PictureBox()
        PicJiki1_3_S_Bf1_1_Bkf1_1 = New PictureBox()
        PicJbk_Laser0_0_1_Ptn0_0_1 = New PictureBox()
        PicJbk1_2_0 = New PictureBox()
        PicJbk1_2_0_Bkf1_1_0 = New PictureBox()
        PicJbk_Laser0_0_1_Ptn0_0_2 = New PictureBox()
        PicJbk1_3_0 = New PictureBox()
        PicJbk1_3_0_Bkf1_1_0 = New PictureBox()
        PicEndCg_01 = New PictureBox()
        PicEndCg_02 = New PictureBox()
        PicEndCg_03 = New PictureBox()
        PicEndCg_04 = New PictureBox()
        PicEndCg_05 = New PictureBox()
        PicEndCg_06 = New PictureBox()
        PicEndCg_07 = New PictureBox()
        PicEndCg_08 = New PictureBox()
        PicEndCg_09 = New PictureBox()
        PicEndCg_10 = New PictureBox()
        PicEndCg_11 = New PictureBox()
        PicEndCg_12 = New PictureBox()
        PicEndCg_13 = New PictureBox()
        PicTitle00 = New PictureBox()
        PicTeki1_0_1_Hd1_0_1 = New PictureBox()
        PicTeki1_0_1_Hu1_0_1 = New PictureBox()
        PicTeki1_0_1_Ht1_0_1 = New PictureBox()
        PicTeki2_0_1_Hd1_0_1 = New PictureBox()
        PicTeki2_0_1_Hu1_0_1 = New PictureBox()
        PicTeki2_0_1_Ht1_0_1 = New PictureBox()
        PicTeki1_0_1_Ht1_0_2 = New PictureBox()
        PicTeki3_0_1_Hd1_0_1 = New PictureBox()
        PicTeki3_0_1_Hu1_0_1 = New PictureBox()
        PicTeki3_0_1_Ht1_0_1 = New PictureBox()
        PicBack0_0_0_FrObj4_0_1 = New PictureBox()
        PicGage_En_0_0_00 = New PictureBox()
        PicGage_En_0_0_01 = New PictureBox()
        PicGage_En_0_0_02 = New PictureBox()
        PicGage_En_0_0_03 = New PictureBox()
        PicGage_En_0_0_04 = New PictureBox()
        PicGage_En_0_0_05 = New PictureBox()
        PicGage_En_1_0_01 = New PictureBox()
        PicGage_En_1_0_02 = New PictureBox()
        PicGage_En_1_0_03 = New PictureBox()
        PicGage_En_1_0_04 = New PictureBox()
        PicGage_En_1_0_05 = New PictureBox()
        PicGage_En_2_0_01 = New PictureBox()
        PicGage_En_2_0_02 = New PictureBox()
        PicGage_En_2_0_03 = New PictureBox()
        PicGage_En_2_0_04 = New PictureBox()
        PicGage_En_2_0_05 = New PictureBox()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        FileToolStripMenuItem = New ToolStripMenuItem()
        ExitToolStripMenuItem = New ToolStripMenuItem()
        TimerToolStripMenuItem = New ToolStripMenuItem()
        Timer5ToolStripMenuItem = New ToolStripMenuItem()
        Timer10ToolStripMenuItem = New ToolStripMenuItem()
        Timer15ToolStripMenuItem = New ToolStripMenuItem()
        Timer20ToolStripMenuItem = New ToolStripMenuItem()
        Timer25ToolStripMenuItem = New ToolStripMenuItem()
        Timer30ToolStripMenuItem = New ToolStripMenuItem()
        Timer35ToolStripMenuItem = New ToolStripMenuItem()
        Timer40ToolStripMenuItem = New ToolStripMenuItem()
        Timer45ToolStripMenuItem = New ToolStripMenuItem()
        Timer50ToolStripMenuItem = New ToolStripMenuItem()
        Timer60ToolStripMenuItem = New ToolStripMenuItem()
        Timer70ToolStripMenuItem = New ToolStripMenuItem()
        Timer80ToolStripMenuItem = New ToolStripMenuItem()
        OptionToolStripMenuItem = New ToolStripMenuItem()
        BgmToolStripMenuItem = New ToolStripMenuItem()
        GageToolStripMenuItem = New ToolStripMenuItem()
        DToolStripMenuItem = New ToolStripMenuItem()
        FilterToolStripMenuItem = New ToolStripMenuItem()
        ScoreToolStripMenuItem = New ToolStripMenuItem()
        StopToolStripMenuItem = New ToolStripMenuItem()
        FormToolStripMenuItem = New ToolStripMenuItem()
        PlayStyleToolStripMenuItem = New ToolStripMenuItem()
        LockMarkToolStripMenuItem = New ToolStripMenuItem()
        LockLaserToolStripMenuItem = New ToolStripMenuItem()
        BladeCircleToolStripMenuItem = New ToolStripMenuItem()
        SpeedUpToolStripMenuItem = New ToolStripMenuItem()
        MutekiModeToolStripMenuItem = New ToolStripMenuItem()
        MousePlayToolStripMenuItem = New ToolStripMenuItem()
        ShotToolStripMenuItem = New ToolStripMenuItem()
        ShotNo1ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo2ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo3ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo4ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo5ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo6ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo7ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo8ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo9ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo10ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo11ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo12ToolStripMenuItem = New ToolStripMenuItem()
        PlayerToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu0ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu1ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu2ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu3ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu4ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu5ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu10ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu20ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu30ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu40ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu50ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu100ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu500ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu1000ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu5000ToolStripMenuItem = New ToolStripMenuItem()
        JIkiSuu10000ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu50000ToolStripMenuItem = New ToolStripMenuItem()
        AutoPlayToolStripMenuItem = New ToolStripMenuItem()
        AutoPlayOffToolStripMenuItem = New ToolStripMenuItem()
        AutoPlayOn1ToolStripMenuItem = New ToolStripMenuItem()
        AutoPlayOn2ToolStripMenuItem = New ToolStripMenuItem()
        AutoPlayOn3ToolStripMenuItem = New ToolStripMenuItem()
        ScreenToolStripMenuItem = New ToolStripMenuItem()
        NormalToolStripMenuItem = New ToolStripMenuItem()
        YokoToolStripMenuItem = New ToolStripMenuItem()
        DualScreenToolStripMenuItem = New ToolStripMenuItem()
        AboutToolStripMenuItem = New ToolStripMenuItem()
        VersionToolStripMenuItem = New ToolStripMenuItem()
        PicGameOverCG_J01 = New PictureBox()
        PicGameOverCG_J02 = New PictureBox()
        PicGameOverCG_J03 = New PictureBox()
        CType(PicOnScreen1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicOnScreen2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJikiSelect01_01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJikiSelect01_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJikiSelect01_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack1_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack2_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1yg, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygb, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0_FrObj1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0_FrObj0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0_FrObj3_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(picBack0_0_0_FrObj0_0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0_FrObj0_0_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1y_R1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak5bb, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_1_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_2_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf1_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf2_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_3_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_4_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf3_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_5_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_6, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_6_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf4_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(picBack_0_0_0_Obj0_0_7, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_7_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf5_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_8, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_8_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf6_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_10, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_10_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_9, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack_0_0_0_Obj0_0_9_bs0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf7_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf8_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf9_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf10_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicS_V_h_0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicS_V_h_0_0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicS_V_h_0_0_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicS_V_h_0_0_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicS_V_h_0_0_5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicS_V_h_0_0_6, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle06, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicB_Back_F_Laser0_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_6, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_7, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_8, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_9, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicItem1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicItem1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_1_Kou1_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_2_Kou1_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_3_Kou1_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJ_L_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJ_L_1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJ_L_1_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockMk1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockMk1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockMk1_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygmb, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockPn1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockPn2_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockPn3_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D25_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D60_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D80_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicStageNo1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicStart1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicWarning1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicClear1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicNext1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicClearAll1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicNextEnd1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFinalWarning1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicStaff1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicOverAll1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicScore1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicRanking1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicKiroku1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicKirokuHyou1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCd_Im_0_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicCd_Im_0_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLayerImage1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEnd1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicPanel0_0_0_FrObj0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0_Txt0_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf1_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf2_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf3_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf4_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf5_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf6_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf7_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf8_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf9_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf10_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0_f0_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicRaystar1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicRaystar1_hn1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_1_L_Kou1_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_2_L_Kou1_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_3_L_Kou1_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicStartText1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicStartText1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGoodLuck1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygr_s, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicB_Laser0_0_1_Fs0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf4_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf5_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf7_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf8_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf9_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf2_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf6_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBf3_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk1_1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk1_1_0_Bkf1_1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1y_R1_1_e1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_1_S_Bf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_2_S_Bf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_3_S_Bf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_1_S_Bf1_1_Bkf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_2_S_Bf1_1_Bkf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_3_S_Bf1_1_Bkf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk_Laser0_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk1_2_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk1_2_0_Bkf1_1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk_Laser0_0_1_Ptn0_0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk1_3_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbk1_3_0_Bkf1_1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_06, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_07, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_08, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_09, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_10, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_11, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_12, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicEndCg_13, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_1_Hd1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_1_Hu1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_1_Ht1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki2_0_1_Hd1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki2_0_1_Hu1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki2_0_1_Ht1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_1_Ht1_0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki3_0_1_Hd1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki3_0_1_Hu1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki3_0_1_Ht1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0_FrObj4_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_0_0_00, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_0_0_01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_0_0_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_0_0_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_0_0_04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_0_0_05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_1_0_01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_1_0_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_1_0_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_1_0_04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_1_0_05, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_2_0_01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_2_0_02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_2_0_03, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_2_0_04, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGage_En_2_0_05, ComponentModel.ISupportInitialize).BeginInit()
        ContextMenuStrip1.SuspendLayout()
        CType(PicGameOverCG_J01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGameOverCG_J02, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGameOverCG_J03, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Timer1
        ' 
        Timer1.Interval = 40
        ' 
        ' PicOnScreen1
        ' 
        PicOnScreen1.Location = New System.Drawing.Point(0, 29)
        PicOnScreen1.Name = "PicOnScreen1"
        PicOnScreen1.Size = New System.Drawing.Size(15, 16)
        PicOnScreen1.SizeMode = PictureBoxSizeMode.StretchImage
        PicOnScreen1.TabIndex = 0
        PicOnScreen1.TabStop = False
        ' 
        ' PicOnScreen2
        ' 
        PicOnScreen2.Location = New System.Drawing.Point(21, 29)
        PicOnScreen2.Name = "PicOnScreen2"
        PicOnScreen2.Size = New System.Drawing.Size(15, 16)
        PicOnScreen2.SizeMode = PictureBoxSizeMode.StretchImage
        PicOnScreen2.TabIndex = 1
        PicOnScreen2.TabStop = False
        PicOnScreen2.Visible = False
        ' 
        ' PicJikiSelect01_01
        ' 
        PicJikiSelect01_01.Location = New System.Drawing.Point(42, 29)
        PicJikiSelect01_01.Name = "PicJikiSelect01_01"
        PicJikiSelect01_01.Size = New System.Drawing.Size(14, 16)
        PicJikiSelect01_01.SizeMode = PictureBoxSizeMode.StretchImage
        PicJikiSelect01_01.TabIndex = 2
        PicJikiSelect01_01.TabStop = False
        PicJikiSelect01_01.Visible = False
        ' 
        ' PicJikiSelect01_02
        ' 
        PicJikiSelect01_02.Location = New System.Drawing.Point(62, 29)
        PicJikiSelect01_02.Name = "PicJikiSelect01_02"
        PicJikiSelect01_02.Size = New System.Drawing.Size(15, 16)
        PicJikiSelect01_02.SizeMode = PictureBoxSizeMode.StretchImage
        PicJikiSelect01_02.TabIndex = 3
        PicJikiSelect01_02.TabStop = False
        PicJikiSelect01_02.Visible = False
        ' 
        ' PicJikiSelect01_03
        ' 
        PicJikiSelect01_03.Location = New System.Drawing.Point(83, 29)
        PicJikiSelect01_03.Name = "PicJikiSelect01_03"
        PicJikiSelect01_03.Size = New System.Drawing.Size(17, 16)
        PicJikiSelect01_03.SizeMode = PictureBoxSizeMode.StretchImage
        PicJikiSelect01_03.TabIndex = 4
        PicJikiSelect01_03.TabStop = False
        PicJikiSelect01_03.Visible = False
        ' 
        ' PicBack0_0_0
        ' 
        PicBack0_0_0.Location = New System.Drawing.Point(106, 29)
        PicBack0_0_0.Name = "PicBack0_0_0"
        PicBack0_0_0.Size = New System.Drawing.Size(16, 16)
        PicBack0_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0.TabIndex = 5
        PicBack0_0_0.TabStop = False
        PicBack0_0_0.Visible = False
        ' 
        ' PicBack1_0_0
        ' 
        PicBack1_0_0.Location = New System.Drawing.Point(128, 29)
        PicBack1_0_0.Name = "PicBack1_0_0"
        PicBack1_0_0.Size = New System.Drawing.Size(17, 16)
        PicBack1_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack1_0_0.TabIndex = 6
        PicBack1_0_0.TabStop = False
        PicBack1_0_0.Visible = False
        ' 
        ' PicBack2_0_0
        ' 
        PicBack2_0_0.Location = New System.Drawing.Point(151, 29)
        PicBack2_0_0.Name = "PicBack2_0_0"
        PicBack2_0_0.Size = New System.Drawing.Size(14, 16)
        PicBack2_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack2_0_0.TabIndex = 7
        PicBack2_0_0.TabStop = False
        PicBack2_0_0.Visible = False
        ' 
        ' PicJiki1_1
        ' 
        PicJiki1_1.Location = New System.Drawing.Point(171, 29)
        PicJiki1_1.Name = "PicJiki1_1"
        PicJiki1_1.Size = New System.Drawing.Size(16, 16)
        PicJiki1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1.TabIndex = 8
        PicJiki1_1.TabStop = False
        PicJiki1_1.Visible = False
        ' 
        ' PicJiki1_2
        ' 
        PicJiki1_2.Location = New System.Drawing.Point(193, 29)
        PicJiki1_2.Name = "PicJiki1_2"
        PicJiki1_2.Size = New System.Drawing.Size(16, 16)
        PicJiki1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_2.TabIndex = 9
        PicJiki1_2.TabStop = False
        PicJiki1_2.Visible = False
        ' 
        ' PicJiki1_3
        ' 
        PicJiki1_3.Location = New System.Drawing.Point(215, 29)
        PicJiki1_3.Name = "PicJiki1_3"
        PicJiki1_3.Size = New System.Drawing.Size(17, 16)
        PicJiki1_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_3.TabIndex = 10
        PicJiki1_3.TabStop = False
        PicJiki1_3.Visible = False
        ' 
        ' PicMyshot1yg
        ' 
        PicMyshot1yg.Location = New System.Drawing.Point(238, 29)
        PicMyshot1yg.Name = "PicMyshot1yg"
        PicMyshot1yg.Size = New System.Drawing.Size(17, 16)
        PicMyshot1yg.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1yg.TabIndex = 11
        PicMyshot1yg.TabStop = False
        PicMyshot1yg.Visible = False
        ' 
        ' PicMyshot1ygb
        ' 
        PicMyshot1ygb.Location = New System.Drawing.Point(261, 29)
        PicMyshot1ygb.Name = "PicMyshot1ygb"
        PicMyshot1ygb.Size = New System.Drawing.Size(15, 16)
        PicMyshot1ygb.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygb.TabIndex = 12
        PicMyshot1ygb.TabStop = False
        PicMyshot1ygb.Visible = False
        ' 
        ' PicMyshot1ygy
        ' 
        PicMyshot1ygy.Location = New System.Drawing.Point(282, 29)
        PicMyshot1ygy.Name = "PicMyshot1ygy"
        PicMyshot1ygy.Size = New System.Drawing.Size(16, 16)
        PicMyshot1ygy.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygy.TabIndex = 13
        PicMyshot1ygy.TabStop = False
        PicMyshot1ygy.Visible = False
        ' 
        ' PicBack0_0_0_FrObj1_0_1
        ' 
        PicBack0_0_0_FrObj1_0_1.Location = New System.Drawing.Point(304, 29)
        PicBack0_0_0_FrObj1_0_1.Name = "PicBack0_0_0_FrObj1_0_1"
        PicBack0_0_0_FrObj1_0_1.Size = New System.Drawing.Size(16, 16)
        PicBack0_0_0_FrObj1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0_FrObj1_0_1.TabIndex = 14
        PicBack0_0_0_FrObj1_0_1.TabStop = False
        PicBack0_0_0_FrObj1_0_1.Visible = False
        ' 
        ' PicBack0_0_0_FrObj0_0_1
        ' 
        PicBack0_0_0_FrObj0_0_1.Location = New System.Drawing.Point(326, 29)
        PicBack0_0_0_FrObj0_0_1.Name = "PicBack0_0_0_FrObj0_0_1"
        PicBack0_0_0_FrObj0_0_1.Size = New System.Drawing.Size(15, 16)
        PicBack0_0_0_FrObj0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0_FrObj0_0_1.TabIndex = 15
        PicBack0_0_0_FrObj0_0_1.TabStop = False
        PicBack0_0_0_FrObj0_0_1.Visible = False
        ' 
        ' PicBack0_0_0_FrObj3_0_1
        ' 
        PicBack0_0_0_FrObj3_0_1.Location = New System.Drawing.Point(347, 29)
        PicBack0_0_0_FrObj3_0_1.Name = "PicBack0_0_0_FrObj3_0_1"
        PicBack0_0_0_FrObj3_0_1.Size = New System.Drawing.Size(15, 16)
        PicBack0_0_0_FrObj3_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0_FrObj3_0_1.TabIndex = 16
        PicBack0_0_0_FrObj3_0_1.TabStop = False
        PicBack0_0_0_FrObj3_0_1.Visible = False
        ' 
        ' picBack0_0_0_FrObj0_0_2
        ' 
        picBack0_0_0_FrObj0_0_2.Location = New System.Drawing.Point(368, 29)
        picBack0_0_0_FrObj0_0_2.Name = "picBack0_0_0_FrObj0_0_2"
        picBack0_0_0_FrObj0_0_2.Size = New System.Drawing.Size(17, 16)
        picBack0_0_0_FrObj0_0_2.SizeMode = PictureBoxSizeMode.StretchImage
        picBack0_0_0_FrObj0_0_2.TabIndex = 17
        picBack0_0_0_FrObj0_0_2.TabStop = False
        picBack0_0_0_FrObj0_0_2.Visible = False
        ' 
        ' PicBack0_0_0_FrObj0_0_3
        ' 
        PicBack0_0_0_FrObj0_0_3.Location = New System.Drawing.Point(391, 29)
        PicBack0_0_0_FrObj0_0_3.Name = "PicBack0_0_0_FrObj0_0_3"
        PicBack0_0_0_FrObj0_0_3.Size = New System.Drawing.Size(16, 16)
        PicBack0_0_0_FrObj0_0_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0_FrObj0_0_3.TabIndex = 18
        PicBack0_0_0_FrObj0_0_3.TabStop = False
        PicBack0_0_0_FrObj0_0_3.Visible = False
        ' 
        ' PicMyshot1y_R1_1
        ' 
        PicMyshot1y_R1_1.Location = New System.Drawing.Point(413, 29)
        PicMyshot1y_R1_1.Name = "PicMyshot1y_R1_1"
        PicMyshot1y_R1_1.Size = New System.Drawing.Size(16, 16)
        PicMyshot1y_R1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1y_R1_1.TabIndex = 19
        PicMyshot1y_R1_1.TabStop = False
        PicMyshot1y_R1_1.Visible = False
        ' 
        ' PicZbak5b
        ' 
        PicZbak5b.Location = New System.Drawing.Point(435, 29)
        PicZbak5b.Name = "PicZbak5b"
        PicZbak5b.Size = New System.Drawing.Size(16, 16)
        PicZbak5b.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5b.TabIndex = 20
        PicZbak5b.TabStop = False
        PicZbak5b.Visible = False
        ' 
        ' PicZbak5bb
        ' 
        PicZbak5bb.Location = New System.Drawing.Point(457, 29)
        PicZbak5bb.Name = "PicZbak5bb"
        PicZbak5bb.Size = New System.Drawing.Size(16, 16)
        PicZbak5bb.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5bb.TabIndex = 21
        PicZbak5bb.TabStop = False
        PicZbak5bb.Visible = False
        ' 
        ' PicTeki1_0_1
        ' 
        PicTeki1_0_1.Location = New System.Drawing.Point(479, 29)
        PicTeki1_0_1.Name = "PicTeki1_0_1"
        PicTeki1_0_1.Size = New System.Drawing.Size(16, 16)
        PicTeki1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_1.TabIndex = 22
        PicTeki1_0_1.TabStop = False
        PicTeki1_0_1.Visible = False
        ' 
        ' PicTeki1_0_2
        ' 
        PicTeki1_0_2.Location = New System.Drawing.Point(501, 29)
        PicTeki1_0_2.Name = "PicTeki1_0_2"
        PicTeki1_0_2.Size = New System.Drawing.Size(17, 16)
        PicTeki1_0_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_2.TabIndex = 23
        PicTeki1_0_2.TabStop = False
        PicTeki1_0_2.Visible = False
        ' 
        ' PicTeki1_0_3
        ' 
        PicTeki1_0_3.Location = New System.Drawing.Point(524, 29)
        PicTeki1_0_3.Name = "PicTeki1_0_3"
        PicTeki1_0_3.Size = New System.Drawing.Size(14, 16)
        PicTeki1_0_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_3.TabIndex = 24
        PicTeki1_0_3.TabStop = False
        PicTeki1_0_3.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_1
        ' 
        PicBack_0_0_0_Obj0_0_1.Location = New System.Drawing.Point(0, 51)
        PicBack_0_0_0_Obj0_0_1.Name = "PicBack_0_0_0_Obj0_0_1"
        PicBack_0_0_0_Obj0_0_1.Size = New System.Drawing.Size(15, 15)
        PicBack_0_0_0_Obj0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_1.TabIndex = 25
        PicBack_0_0_0_Obj0_0_1.TabStop = False
        PicBack_0_0_0_Obj0_0_1.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_1_bs0
        ' 
        PicBack_0_0_0_Obj0_0_1_bs0.Location = New System.Drawing.Point(21, 51)
        PicBack_0_0_0_Obj0_0_1_bs0.Name = "PicBack_0_0_0_Obj0_0_1_bs0"
        PicBack_0_0_0_Obj0_0_1_bs0.Size = New System.Drawing.Size(15, 15)
        PicBack_0_0_0_Obj0_0_1_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_1_bs0.TabIndex = 26
        PicBack_0_0_0_Obj0_0_1_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_1_bs0.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_2_bs0
        ' 
        PicBack_0_0_0_Obj0_0_2_bs0.Location = New System.Drawing.Point(42, 51)
        PicBack_0_0_0_Obj0_0_2_bs0.Name = "PicBack_0_0_0_Obj0_0_2_bs0"
        PicBack_0_0_0_Obj0_0_2_bs0.Size = New System.Drawing.Size(14, 15)
        PicBack_0_0_0_Obj0_0_2_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_2_bs0.TabIndex = 27
        PicBack_0_0_0_Obj0_0_2_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_2_bs0.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_2
        ' 
        PicBack_0_0_0_Obj0_0_2.Location = New System.Drawing.Point(62, 51)
        PicBack_0_0_0_Obj0_0_2.Name = "PicBack_0_0_0_Obj0_0_2"
        PicBack_0_0_0_Obj0_0_2.Size = New System.Drawing.Size(15, 15)
        PicBack_0_0_0_Obj0_0_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_2.TabIndex = 28
        PicBack_0_0_0_Obj0_0_2.TabStop = False
        PicBack_0_0_0_Obj0_0_2.Visible = False
        ' 
        ' PicBf1_0_1_Ptn0_0_1
        ' 
        PicBf1_0_1_Ptn0_0_1.Location = New System.Drawing.Point(83, 51)
        PicBf1_0_1_Ptn0_0_1.Name = "PicBf1_0_1_Ptn0_0_1"
        PicBf1_0_1_Ptn0_0_1.Size = New System.Drawing.Size(17, 15)
        PicBf1_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf1_0_1_Ptn0_0_1.TabIndex = 29
        PicBf1_0_1_Ptn0_0_1.TabStop = False
        PicBf1_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBf2_0_1_Ptn0_0_1
        ' 
        PicBf2_0_1_Ptn0_0_1.Location = New System.Drawing.Point(106, 51)
        PicBf2_0_1_Ptn0_0_1.Name = "PicBf2_0_1_Ptn0_0_1"
        PicBf2_0_1_Ptn0_0_1.Size = New System.Drawing.Size(16, 15)
        PicBf2_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf2_0_1_Ptn0_0_1.TabIndex = 30
        PicBf2_0_1_Ptn0_0_1.TabStop = False
        PicBf2_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_3
        ' 
        PicBack_0_0_0_Obj0_0_3.Location = New System.Drawing.Point(128, 51)
        PicBack_0_0_0_Obj0_0_3.Name = "PicBack_0_0_0_Obj0_0_3"
        PicBack_0_0_0_Obj0_0_3.Size = New System.Drawing.Size(17, 15)
        PicBack_0_0_0_Obj0_0_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_3.TabIndex = 31
        PicBack_0_0_0_Obj0_0_3.TabStop = False
        PicBack_0_0_0_Obj0_0_3.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_3_bs0
        ' 
        PicBack_0_0_0_Obj0_0_3_bs0.Location = New System.Drawing.Point(151, 51)
        PicBack_0_0_0_Obj0_0_3_bs0.Name = "PicBack_0_0_0_Obj0_0_3_bs0"
        PicBack_0_0_0_Obj0_0_3_bs0.Size = New System.Drawing.Size(14, 15)
        PicBack_0_0_0_Obj0_0_3_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_3_bs0.TabIndex = 32
        PicBack_0_0_0_Obj0_0_3_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_3_bs0.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_4
        ' 
        PicBack_0_0_0_Obj0_0_4.Location = New System.Drawing.Point(171, 51)
        PicBack_0_0_0_Obj0_0_4.Name = "PicBack_0_0_0_Obj0_0_4"
        PicBack_0_0_0_Obj0_0_4.Size = New System.Drawing.Size(16, 15)
        PicBack_0_0_0_Obj0_0_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_4.TabIndex = 33
        PicBack_0_0_0_Obj0_0_4.TabStop = False
        PicBack_0_0_0_Obj0_0_4.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_4_bs0
        ' 
        PicBack_0_0_0_Obj0_0_4_bs0.Location = New System.Drawing.Point(193, 51)
        PicBack_0_0_0_Obj0_0_4_bs0.Name = "PicBack_0_0_0_Obj0_0_4_bs0"
        PicBack_0_0_0_Obj0_0_4_bs0.Size = New System.Drawing.Size(16, 15)
        PicBack_0_0_0_Obj0_0_4_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_4_bs0.TabIndex = 34
        PicBack_0_0_0_Obj0_0_4_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_4_bs0.Visible = False
        ' 
        ' PicBf3_0_1_Ptn0_0_1
        ' 
        PicBf3_0_1_Ptn0_0_1.Location = New System.Drawing.Point(215, 51)
        PicBf3_0_1_Ptn0_0_1.Name = "PicBf3_0_1_Ptn0_0_1"
        PicBf3_0_1_Ptn0_0_1.Size = New System.Drawing.Size(17, 15)
        PicBf3_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf3_0_1_Ptn0_0_1.TabIndex = 35
        PicBf3_0_1_Ptn0_0_1.TabStop = False
        PicBf3_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_5
        ' 
        PicBack_0_0_0_Obj0_0_5.Location = New System.Drawing.Point(238, 51)
        PicBack_0_0_0_Obj0_0_5.Name = "PicBack_0_0_0_Obj0_0_5"
        PicBack_0_0_0_Obj0_0_5.Size = New System.Drawing.Size(17, 15)
        PicBack_0_0_0_Obj0_0_5.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_5.TabIndex = 36
        PicBack_0_0_0_Obj0_0_5.TabStop = False
        PicBack_0_0_0_Obj0_0_5.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_5_bs0
        ' 
        PicBack_0_0_0_Obj0_0_5_bs0.Location = New System.Drawing.Point(261, 51)
        PicBack_0_0_0_Obj0_0_5_bs0.Name = "PicBack_0_0_0_Obj0_0_5_bs0"
        PicBack_0_0_0_Obj0_0_5_bs0.Size = New System.Drawing.Size(15, 15)
        PicBack_0_0_0_Obj0_0_5_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_5_bs0.TabIndex = 37
        PicBack_0_0_0_Obj0_0_5_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_5_bs0.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_6
        ' 
        PicBack_0_0_0_Obj0_0_6.Location = New System.Drawing.Point(282, 51)
        PicBack_0_0_0_Obj0_0_6.Name = "PicBack_0_0_0_Obj0_0_6"
        PicBack_0_0_0_Obj0_0_6.Size = New System.Drawing.Size(16, 15)
        PicBack_0_0_0_Obj0_0_6.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_6.TabIndex = 38
        PicBack_0_0_0_Obj0_0_6.TabStop = False
        PicBack_0_0_0_Obj0_0_6.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_6_bs0
        ' 
        PicBack_0_0_0_Obj0_0_6_bs0.Location = New System.Drawing.Point(304, 51)
        PicBack_0_0_0_Obj0_0_6_bs0.Name = "PicBack_0_0_0_Obj0_0_6_bs0"
        PicBack_0_0_0_Obj0_0_6_bs0.Size = New System.Drawing.Size(16, 15)
        PicBack_0_0_0_Obj0_0_6_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_6_bs0.TabIndex = 39
        PicBack_0_0_0_Obj0_0_6_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_6_bs0.Visible = False
        ' 
        ' PicBf4_0_1_Ptn0_0_1
        ' 
        PicBf4_0_1_Ptn0_0_1.Location = New System.Drawing.Point(326, 51)
        PicBf4_0_1_Ptn0_0_1.Name = "PicBf4_0_1_Ptn0_0_1"
        PicBf4_0_1_Ptn0_0_1.Size = New System.Drawing.Size(15, 15)
        PicBf4_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf4_0_1_Ptn0_0_1.TabIndex = 40
        PicBf4_0_1_Ptn0_0_1.TabStop = False
        PicBf4_0_1_Ptn0_0_1.Visible = False
        ' 
        ' picBack_0_0_0_Obj0_0_7
        ' 
        picBack_0_0_0_Obj0_0_7.Location = New System.Drawing.Point(347, 51)
        picBack_0_0_0_Obj0_0_7.Name = "picBack_0_0_0_Obj0_0_7"
        picBack_0_0_0_Obj0_0_7.Size = New System.Drawing.Size(15, 15)
        picBack_0_0_0_Obj0_0_7.SizeMode = PictureBoxSizeMode.StretchImage
        picBack_0_0_0_Obj0_0_7.TabIndex = 41
        picBack_0_0_0_Obj0_0_7.TabStop = False
        picBack_0_0_0_Obj0_0_7.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_7_bs0
        ' 
        PicBack_0_0_0_Obj0_0_7_bs0.Location = New System.Drawing.Point(368, 51)
        PicBack_0_0_0_Obj0_0_7_bs0.Name = "PicBack_0_0_0_Obj0_0_7_bs0"
        PicBack_0_0_0_Obj0_0_7_bs0.Size = New System.Drawing.Size(17, 15)
        PicBack_0_0_0_Obj0_0_7_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_7_bs0.TabIndex = 42
        PicBack_0_0_0_Obj0_0_7_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_7_bs0.Visible = False
        ' 
        ' PicBf5_0_1_Ptn0_0_1
        ' 
        PicBf5_0_1_Ptn0_0_1.Location = New System.Drawing.Point(391, 51)
        PicBf5_0_1_Ptn0_0_1.Name = "PicBf5_0_1_Ptn0_0_1"
        PicBf5_0_1_Ptn0_0_1.Size = New System.Drawing.Size(16, 15)
        PicBf5_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf5_0_1_Ptn0_0_1.TabIndex = 43
        PicBf5_0_1_Ptn0_0_1.TabStop = False
        PicBf5_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_8
        ' 
        PicBack_0_0_0_Obj0_0_8.Location = New System.Drawing.Point(413, 51)
        PicBack_0_0_0_Obj0_0_8.Name = "PicBack_0_0_0_Obj0_0_8"
        PicBack_0_0_0_Obj0_0_8.Size = New System.Drawing.Size(16, 15)
        PicBack_0_0_0_Obj0_0_8.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_8.TabIndex = 44
        PicBack_0_0_0_Obj0_0_8.TabStop = False
        PicBack_0_0_0_Obj0_0_8.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_8_bs0
        ' 
        PicBack_0_0_0_Obj0_0_8_bs0.Location = New System.Drawing.Point(435, 51)
        PicBack_0_0_0_Obj0_0_8_bs0.Name = "PicBack_0_0_0_Obj0_0_8_bs0"
        PicBack_0_0_0_Obj0_0_8_bs0.Size = New System.Drawing.Size(16, 15)
        PicBack_0_0_0_Obj0_0_8_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_8_bs0.TabIndex = 45
        PicBack_0_0_0_Obj0_0_8_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_8_bs0.Visible = False
        ' 
        ' PicBf6_0_1_Ptn0_0_1
        ' 
        PicBf6_0_1_Ptn0_0_1.Location = New System.Drawing.Point(457, 51)
        PicBf6_0_1_Ptn0_0_1.Name = "PicBf6_0_1_Ptn0_0_1"
        PicBf6_0_1_Ptn0_0_1.Size = New System.Drawing.Size(16, 15)
        PicBf6_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf6_0_1_Ptn0_0_1.TabIndex = 46
        PicBf6_0_1_Ptn0_0_1.TabStop = False
        PicBf6_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_10
        ' 
        PicBack_0_0_0_Obj0_0_10.Location = New System.Drawing.Point(479, 51)
        PicBack_0_0_0_Obj0_0_10.Name = "PicBack_0_0_0_Obj0_0_10"
        PicBack_0_0_0_Obj0_0_10.Size = New System.Drawing.Size(16, 15)
        PicBack_0_0_0_Obj0_0_10.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_10.TabIndex = 47
        PicBack_0_0_0_Obj0_0_10.TabStop = False
        PicBack_0_0_0_Obj0_0_10.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_10_bs0
        ' 
        PicBack_0_0_0_Obj0_0_10_bs0.Location = New System.Drawing.Point(501, 51)
        PicBack_0_0_0_Obj0_0_10_bs0.Name = "PicBack_0_0_0_Obj0_0_10_bs0"
        PicBack_0_0_0_Obj0_0_10_bs0.Size = New System.Drawing.Size(17, 15)
        PicBack_0_0_0_Obj0_0_10_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_10_bs0.TabIndex = 48
        PicBack_0_0_0_Obj0_0_10_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_10_bs0.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_9
        ' 
        PicBack_0_0_0_Obj0_0_9.Location = New System.Drawing.Point(524, 51)
        PicBack_0_0_0_Obj0_0_9.Name = "PicBack_0_0_0_Obj0_0_9"
        PicBack_0_0_0_Obj0_0_9.Size = New System.Drawing.Size(14, 15)
        PicBack_0_0_0_Obj0_0_9.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_9.TabIndex = 49
        PicBack_0_0_0_Obj0_0_9.TabStop = False
        PicBack_0_0_0_Obj0_0_9.Visible = False
        ' 
        ' PicBack_0_0_0_Obj0_0_9_bs0
        ' 
        PicBack_0_0_0_Obj0_0_9_bs0.Location = New System.Drawing.Point(0, 72)
        PicBack_0_0_0_Obj0_0_9_bs0.Name = "PicBack_0_0_0_Obj0_0_9_bs0"
        PicBack_0_0_0_Obj0_0_9_bs0.Size = New System.Drawing.Size(15, 14)
        PicBack_0_0_0_Obj0_0_9_bs0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack_0_0_0_Obj0_0_9_bs0.TabIndex = 50
        PicBack_0_0_0_Obj0_0_9_bs0.TabStop = False
        PicBack_0_0_0_Obj0_0_9_bs0.Visible = False
        ' 
        ' PicBf7_0_1_Ptn0_0_1
        ' 
        PicBf7_0_1_Ptn0_0_1.Location = New System.Drawing.Point(21, 72)
        PicBf7_0_1_Ptn0_0_1.Name = "PicBf7_0_1_Ptn0_0_1"
        PicBf7_0_1_Ptn0_0_1.Size = New System.Drawing.Size(15, 14)
        PicBf7_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf7_0_1_Ptn0_0_1.TabIndex = 51
        PicBf7_0_1_Ptn0_0_1.TabStop = False
        PicBf7_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBf8_0_1_Ptn0_0_1
        ' 
        PicBf8_0_1_Ptn0_0_1.Location = New System.Drawing.Point(42, 72)
        PicBf8_0_1_Ptn0_0_1.Name = "PicBf8_0_1_Ptn0_0_1"
        PicBf8_0_1_Ptn0_0_1.Size = New System.Drawing.Size(14, 14)
        PicBf8_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf8_0_1_Ptn0_0_1.TabIndex = 52
        PicBf8_0_1_Ptn0_0_1.TabStop = False
        PicBf8_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBf9_0_1_Ptn0_0_1
        ' 
        PicBf9_0_1_Ptn0_0_1.Location = New System.Drawing.Point(62, 72)
        PicBf9_0_1_Ptn0_0_1.Name = "PicBf9_0_1_Ptn0_0_1"
        PicBf9_0_1_Ptn0_0_1.Size = New System.Drawing.Size(15, 14)
        PicBf9_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf9_0_1_Ptn0_0_1.TabIndex = 53
        PicBf9_0_1_Ptn0_0_1.TabStop = False
        PicBf9_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicBf10_0_1_Ptn0_0_1
        ' 
        PicBf10_0_1_Ptn0_0_1.Location = New System.Drawing.Point(83, 72)
        PicBf10_0_1_Ptn0_0_1.Name = "PicBf10_0_1_Ptn0_0_1"
        PicBf10_0_1_Ptn0_0_1.Size = New System.Drawing.Size(17, 14)
        PicBf10_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf10_0_1_Ptn0_0_1.TabIndex = 54
        PicBf10_0_1_Ptn0_0_1.TabStop = False
        PicBf10_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicB_Laser0_0_1_Ptn0_0_1
        ' 
        PicB_Laser0_0_1_Ptn0_0_1.Location = New System.Drawing.Point(106, 72)
        PicB_Laser0_0_1_Ptn0_0_1.Name = "PicB_Laser0_0_1_Ptn0_0_1"
        PicB_Laser0_0_1_Ptn0_0_1.Size = New System.Drawing.Size(16, 14)
        PicB_Laser0_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicB_Laser0_0_1_Ptn0_0_1.TabIndex = 55
        PicB_Laser0_0_1_Ptn0_0_1.TabStop = False
        PicB_Laser0_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicS_V_h_0_0_1
        ' 
        PicS_V_h_0_0_1.Location = New System.Drawing.Point(128, 72)
        PicS_V_h_0_0_1.Name = "PicS_V_h_0_0_1"
        PicS_V_h_0_0_1.Size = New System.Drawing.Size(17, 14)
        PicS_V_h_0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicS_V_h_0_0_1.TabIndex = 56
        PicS_V_h_0_0_1.TabStop = False
        PicS_V_h_0_0_1.Visible = False
        ' 
        ' PicS_V_h_0_0_2
        ' 
        PicS_V_h_0_0_2.Location = New System.Drawing.Point(151, 72)
        PicS_V_h_0_0_2.Name = "PicS_V_h_0_0_2"
        PicS_V_h_0_0_2.Size = New System.Drawing.Size(14, 14)
        PicS_V_h_0_0_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicS_V_h_0_0_2.TabIndex = 57
        PicS_V_h_0_0_2.TabStop = False
        PicS_V_h_0_0_2.Visible = False
        ' 
        ' PicS_V_h_0_0_3
        ' 
        PicS_V_h_0_0_3.Location = New System.Drawing.Point(171, 72)
        PicS_V_h_0_0_3.Name = "PicS_V_h_0_0_3"
        PicS_V_h_0_0_3.Size = New System.Drawing.Size(16, 14)
        PicS_V_h_0_0_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicS_V_h_0_0_3.TabIndex = 58
        PicS_V_h_0_0_3.TabStop = False
        PicS_V_h_0_0_3.Visible = False
        ' 
        ' PicS_V_h_0_0_4
        ' 
        PicS_V_h_0_0_4.Location = New System.Drawing.Point(193, 72)
        PicS_V_h_0_0_4.Name = "PicS_V_h_0_0_4"
        PicS_V_h_0_0_4.Size = New System.Drawing.Size(16, 14)
        PicS_V_h_0_0_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicS_V_h_0_0_4.TabIndex = 59
        PicS_V_h_0_0_4.TabStop = False
        PicS_V_h_0_0_4.Visible = False
        ' 
        ' PicS_V_h_0_0_5
        ' 
        PicS_V_h_0_0_5.Location = New System.Drawing.Point(215, 72)
        PicS_V_h_0_0_5.Name = "PicS_V_h_0_0_5"
        PicS_V_h_0_0_5.Size = New System.Drawing.Size(17, 14)
        PicS_V_h_0_0_5.SizeMode = PictureBoxSizeMode.StretchImage
        PicS_V_h_0_0_5.TabIndex = 60
        PicS_V_h_0_0_5.TabStop = False
        PicS_V_h_0_0_5.Visible = False
        ' 
        ' PicS_V_h_0_0_6
        ' 
        PicS_V_h_0_0_6.Location = New System.Drawing.Point(238, 72)
        PicS_V_h_0_0_6.Name = "PicS_V_h_0_0_6"
        PicS_V_h_0_0_6.Size = New System.Drawing.Size(17, 14)
        PicS_V_h_0_0_6.SizeMode = PictureBoxSizeMode.StretchImage
        PicS_V_h_0_0_6.TabIndex = 61
        PicS_V_h_0_0_6.TabStop = False
        PicS_V_h_0_0_6.Visible = False
        ' 
        ' PicTitle01
        ' 
        PicTitle01.Location = New System.Drawing.Point(261, 72)
        PicTitle01.Name = "PicTitle01"
        PicTitle01.Size = New System.Drawing.Size(15, 14)
        PicTitle01.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle01.TabIndex = 62
        PicTitle01.TabStop = False
        PicTitle01.Visible = False
        ' 
        ' PicTitle02
        ' 
        PicTitle02.Location = New System.Drawing.Point(282, 72)
        PicTitle02.Name = "PicTitle02"
        PicTitle02.Size = New System.Drawing.Size(16, 14)
        PicTitle02.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle02.TabIndex = 63
        PicTitle02.TabStop = False
        PicTitle02.Visible = False
        ' 
        ' PicTeki1_0_4
        ' 
        PicTeki1_0_4.Location = New System.Drawing.Point(304, 72)
        PicTeki1_0_4.Name = "PicTeki1_0_4"
        PicTeki1_0_4.Size = New System.Drawing.Size(16, 14)
        PicTeki1_0_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_4.TabIndex = 64
        PicTeki1_0_4.TabStop = False
        PicTeki1_0_4.Visible = False
        ' 
        ' PicTeki1_0_5
        ' 
        PicTeki1_0_5.Location = New System.Drawing.Point(326, 72)
        PicTeki1_0_5.Name = "PicTeki1_0_5"
        PicTeki1_0_5.Size = New System.Drawing.Size(15, 14)
        PicTeki1_0_5.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_5.TabIndex = 65
        PicTeki1_0_5.TabStop = False
        PicTeki1_0_5.Visible = False
        ' 
        ' PicTitle03
        ' 
        PicTitle03.Location = New System.Drawing.Point(347, 72)
        PicTitle03.Name = "PicTitle03"
        PicTitle03.Size = New System.Drawing.Size(15, 14)
        PicTitle03.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle03.TabIndex = 66
        PicTitle03.TabStop = False
        PicTitle03.Visible = False
        ' 
        ' PicTitle04
        ' 
        PicTitle04.Location = New System.Drawing.Point(368, 72)
        PicTitle04.Name = "PicTitle04"
        PicTitle04.Size = New System.Drawing.Size(17, 14)
        PicTitle04.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle04.TabIndex = 67
        PicTitle04.TabStop = False
        PicTitle04.Visible = False
        ' 
        ' PicTitle05
        ' 
        PicTitle05.Location = New System.Drawing.Point(391, 72)
        PicTitle05.Name = "PicTitle05"
        PicTitle05.Size = New System.Drawing.Size(16, 14)
        PicTitle05.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle05.TabIndex = 68
        PicTitle05.TabStop = False
        PicTitle05.Visible = False
        ' 
        ' PicTitle06
        ' 
        PicTitle06.Location = New System.Drawing.Point(413, 72)
        PicTitle06.Name = "PicTitle06"
        PicTitle06.Size = New System.Drawing.Size(16, 14)
        PicTitle06.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle06.TabIndex = 69
        PicTitle06.TabStop = False
        PicTitle06.Visible = False
        ' 
        ' PicB_Back_F_Laser0_0_1_Ptn0_0_1
        ' 
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.Location = New System.Drawing.Point(435, 72)
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.Name = "PicB_Back_F_Laser0_0_1_Ptn0_0_1"
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.Size = New System.Drawing.Size(16, 14)
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.TabIndex = 70
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.TabStop = False
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicTeki1_0_6
        ' 
        PicTeki1_0_6.Location = New System.Drawing.Point(457, 72)
        PicTeki1_0_6.Name = "PicTeki1_0_6"
        PicTeki1_0_6.Size = New System.Drawing.Size(16, 14)
        PicTeki1_0_6.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_6.TabIndex = 71
        PicTeki1_0_6.TabStop = False
        PicTeki1_0_6.Visible = False
        ' 
        ' PicTeki1_0_7
        ' 
        PicTeki1_0_7.Location = New System.Drawing.Point(479, 72)
        PicTeki1_0_7.Name = "PicTeki1_0_7"
        PicTeki1_0_7.Size = New System.Drawing.Size(16, 14)
        PicTeki1_0_7.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_7.TabIndex = 72
        PicTeki1_0_7.TabStop = False
        PicTeki1_0_7.Visible = False
        ' 
        ' PicTeki1_0_8
        ' 
        PicTeki1_0_8.Location = New System.Drawing.Point(501, 72)
        PicTeki1_0_8.Name = "PicTeki1_0_8"
        PicTeki1_0_8.Size = New System.Drawing.Size(17, 14)
        PicTeki1_0_8.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_8.TabIndex = 73
        PicTeki1_0_8.TabStop = False
        PicTeki1_0_8.Visible = False
        ' 
        ' PicTeki1_0_9
        ' 
        PicTeki1_0_9.Location = New System.Drawing.Point(524, 72)
        PicTeki1_0_9.Name = "PicTeki1_0_9"
        PicTeki1_0_9.Size = New System.Drawing.Size(14, 14)
        PicTeki1_0_9.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_9.TabIndex = 74
        PicTeki1_0_9.TabStop = False
        PicTeki1_0_9.Visible = False
        ' 
        ' PicItem1_0
        ' 
        PicItem1_0.Location = New System.Drawing.Point(0, 92)
        PicItem1_0.Name = "PicItem1_0"
        PicItem1_0.Size = New System.Drawing.Size(15, 13)
        PicItem1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicItem1_0.TabIndex = 75
        PicItem1_0.TabStop = False
        PicItem1_0.Visible = False
        ' 
        ' PicItem1_1
        ' 
        PicItem1_1.Location = New System.Drawing.Point(21, 92)
        PicItem1_1.Name = "PicItem1_1"
        PicItem1_1.Size = New System.Drawing.Size(15, 13)
        PicItem1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicItem1_1.TabIndex = 76
        PicItem1_1.TabStop = False
        PicItem1_1.Visible = False
        ' 
        ' PicJiki1_1_Kou1_1_1
        ' 
        PicJiki1_1_Kou1_1_1.Location = New System.Drawing.Point(42, 92)
        PicJiki1_1_Kou1_1_1.Name = "PicJiki1_1_Kou1_1_1"
        PicJiki1_1_Kou1_1_1.Size = New System.Drawing.Size(14, 13)
        PicJiki1_1_Kou1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1_Kou1_1_1.TabIndex = 77
        PicJiki1_1_Kou1_1_1.TabStop = False
        PicJiki1_1_Kou1_1_1.Visible = False
        ' 
        ' PicJiki1_2_Kou1_1_1
        ' 
        PicJiki1_2_Kou1_1_1.Location = New System.Drawing.Point(62, 92)
        PicJiki1_2_Kou1_1_1.Name = "PicJiki1_2_Kou1_1_1"
        PicJiki1_2_Kou1_1_1.Size = New System.Drawing.Size(15, 13)
        PicJiki1_2_Kou1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_2_Kou1_1_1.TabIndex = 78
        PicJiki1_2_Kou1_1_1.TabStop = False
        PicJiki1_2_Kou1_1_1.Visible = False
        ' 
        ' PicJiki1_3_Kou1_1_1
        ' 
        PicJiki1_3_Kou1_1_1.Location = New System.Drawing.Point(83, 92)
        PicJiki1_3_Kou1_1_1.Name = "PicJiki1_3_Kou1_1_1"
        PicJiki1_3_Kou1_1_1.Size = New System.Drawing.Size(17, 13)
        PicJiki1_3_Kou1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_3_Kou1_1_1.TabIndex = 79
        PicJiki1_3_Kou1_1_1.TabStop = False
        PicJiki1_3_Kou1_1_1.Visible = False
        ' 
        ' PicJ_L_1_1
        ' 
        PicJ_L_1_1.Location = New System.Drawing.Point(106, 92)
        PicJ_L_1_1.Name = "PicJ_L_1_1"
        PicJ_L_1_1.Size = New System.Drawing.Size(16, 13)
        PicJ_L_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJ_L_1_1.TabIndex = 80
        PicJ_L_1_1.TabStop = False
        PicJ_L_1_1.Visible = False
        ' 
        ' PicJ_L_1_2
        ' 
        PicJ_L_1_2.Location = New System.Drawing.Point(128, 92)
        PicJ_L_1_2.Name = "PicJ_L_1_2"
        PicJ_L_1_2.Size = New System.Drawing.Size(17, 13)
        PicJ_L_1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicJ_L_1_2.TabIndex = 81
        PicJ_L_1_2.TabStop = False
        PicJ_L_1_2.Visible = False
        ' 
        ' PicJ_L_1_3
        ' 
        PicJ_L_1_3.Location = New System.Drawing.Point(151, 92)
        PicJ_L_1_3.Name = "PicJ_L_1_3"
        PicJ_L_1_3.Size = New System.Drawing.Size(14, 13)
        PicJ_L_1_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicJ_L_1_3.TabIndex = 82
        PicJ_L_1_3.TabStop = False
        PicJ_L_1_3.Visible = False
        ' 
        ' PicLockMk1_1
        ' 
        PicLockMk1_1.Location = New System.Drawing.Point(171, 92)
        PicLockMk1_1.Name = "PicLockMk1_1"
        PicLockMk1_1.Size = New System.Drawing.Size(16, 13)
        PicLockMk1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockMk1_1.TabIndex = 83
        PicLockMk1_1.TabStop = False
        PicLockMk1_1.Visible = False
        ' 
        ' PicLockMk1_2
        ' 
        PicLockMk1_2.Location = New System.Drawing.Point(193, 92)
        PicLockMk1_2.Name = "PicLockMk1_2"
        PicLockMk1_2.Size = New System.Drawing.Size(16, 13)
        PicLockMk1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockMk1_2.TabIndex = 84
        PicLockMk1_2.TabStop = False
        PicLockMk1_2.Visible = False
        ' 
        ' PicLockMk1_3
        ' 
        PicLockMk1_3.Location = New System.Drawing.Point(215, 92)
        PicLockMk1_3.Name = "PicLockMk1_3"
        PicLockMk1_3.Size = New System.Drawing.Size(17, 13)
        PicLockMk1_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockMk1_3.TabIndex = 85
        PicLockMk1_3.TabStop = False
        PicLockMk1_3.Visible = False
        ' 
        ' PicMyshot1ygmb
        ' 
        PicMyshot1ygmb.Location = New System.Drawing.Point(238, 92)
        PicMyshot1ygmb.Name = "PicMyshot1ygmb"
        PicMyshot1ygmb.Size = New System.Drawing.Size(17, 13)
        PicMyshot1ygmb.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygmb.TabIndex = 86
        PicMyshot1ygmb.TabStop = False
        PicMyshot1ygmb.Visible = False
        ' 
        ' PicLockPn1_1
        ' 
        PicLockPn1_1.Location = New System.Drawing.Point(261, 92)
        PicLockPn1_1.Name = "PicLockPn1_1"
        PicLockPn1_1.Size = New System.Drawing.Size(15, 13)
        PicLockPn1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockPn1_1.TabIndex = 87
        PicLockPn1_1.TabStop = False
        PicLockPn1_1.Visible = False
        ' 
        ' PicLockPn2_1
        ' 
        PicLockPn2_1.Location = New System.Drawing.Point(282, 92)
        PicLockPn2_1.Name = "PicLockPn2_1"
        PicLockPn2_1.Size = New System.Drawing.Size(16, 13)
        PicLockPn2_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockPn2_1.TabIndex = 88
        PicLockPn2_1.TabStop = False
        PicLockPn2_1.Visible = False
        ' 
        ' PicLockPn3_1
        ' 
        PicLockPn3_1.Location = New System.Drawing.Point(304, 92)
        PicLockPn3_1.Name = "PicLockPn3_1"
        PicLockPn3_1.Size = New System.Drawing.Size(16, 13)
        PicLockPn3_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockPn3_1.TabIndex = 89
        PicLockPn3_1.TabStop = False
        PicLockPn3_1.Visible = False
        ' 
        ' PicB_Laser0_0_1_Ptn0_0_1_D25_0_1
        ' 
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.Location = New System.Drawing.Point(326, 92)
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.Name = "PicB_Laser0_0_1_Ptn0_0_1_D25_0_1"
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.Size = New System.Drawing.Size(15, 13)
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.TabIndex = 90
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.TabStop = False
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.Visible = False
        ' 
        ' PicB_Laser0_0_1_Ptn0_0_1_D40_0_1
        ' 
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Location = New System.Drawing.Point(347, 92)
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Name = "PicB_Laser0_0_1_Ptn0_0_1_D40_0_1"
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Size = New System.Drawing.Size(15, 13)
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.TabIndex = 91
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.TabStop = False
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Visible = False
        ' 
        ' PicB_Laser0_0_1_Ptn0_0_1_D60_0_1
        ' 
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.Location = New System.Drawing.Point(368, 92)
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.Name = "PicB_Laser0_0_1_Ptn0_0_1_D60_0_1"
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.Size = New System.Drawing.Size(17, 13)
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.TabIndex = 92
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.TabStop = False
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.Visible = False
        ' 
        ' PicB_Laser0_0_1_Ptn0_0_1_D80_0_1
        ' 
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.Location = New System.Drawing.Point(391, 92)
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.Name = "PicB_Laser0_0_1_Ptn0_0_1_D80_0_1"
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.Size = New System.Drawing.Size(16, 13)
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.TabIndex = 93
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.TabStop = False
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.Visible = False
        ' 
        ' PicStageNo1_1
        ' 
        PicStageNo1_1.Location = New System.Drawing.Point(413, 92)
        PicStageNo1_1.Name = "PicStageNo1_1"
        PicStageNo1_1.Size = New System.Drawing.Size(16, 13)
        PicStageNo1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicStageNo1_1.TabIndex = 94
        PicStageNo1_1.TabStop = False
        PicStageNo1_1.Visible = False
        ' 
        ' PicStart1_1
        ' 
        PicStart1_1.Location = New System.Drawing.Point(435, 92)
        PicStart1_1.Name = "PicStart1_1"
        PicStart1_1.Size = New System.Drawing.Size(16, 13)
        PicStart1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicStart1_1.TabIndex = 95
        PicStart1_1.TabStop = False
        PicStart1_1.Visible = False
        ' 
        ' PicWarning1_1
        ' 
        PicWarning1_1.Location = New System.Drawing.Point(457, 92)
        PicWarning1_1.Name = "PicWarning1_1"
        PicWarning1_1.Size = New System.Drawing.Size(16, 13)
        PicWarning1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicWarning1_1.TabIndex = 96
        PicWarning1_1.TabStop = False
        PicWarning1_1.Visible = False
        ' 
        ' PicClear1_1
        ' 
        PicClear1_1.Location = New System.Drawing.Point(479, 92)
        PicClear1_1.Name = "PicClear1_1"
        PicClear1_1.Size = New System.Drawing.Size(16, 13)
        PicClear1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicClear1_1.TabIndex = 97
        PicClear1_1.TabStop = False
        PicClear1_1.Visible = False
        ' 
        ' PicNext1_1
        ' 
        PicNext1_1.Location = New System.Drawing.Point(501, 92)
        PicNext1_1.Name = "PicNext1_1"
        PicNext1_1.Size = New System.Drawing.Size(17, 13)
        PicNext1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicNext1_1.TabIndex = 98
        PicNext1_1.TabStop = False
        PicNext1_1.Visible = False
        ' 
        ' PicClearAll1_1
        ' 
        PicClearAll1_1.Location = New System.Drawing.Point(524, 92)
        PicClearAll1_1.Name = "PicClearAll1_1"
        PicClearAll1_1.Size = New System.Drawing.Size(14, 13)
        PicClearAll1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicClearAll1_1.TabIndex = 99
        PicClearAll1_1.TabStop = False
        PicClearAll1_1.Visible = False
        ' 
        ' PicNextEnd1_1
        ' 
        PicNextEnd1_1.Location = New System.Drawing.Point(0, 111)
        PicNextEnd1_1.Name = "PicNextEnd1_1"
        PicNextEnd1_1.Size = New System.Drawing.Size(15, 14)
        PicNextEnd1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicNextEnd1_1.TabIndex = 100
        PicNextEnd1_1.TabStop = False
        PicNextEnd1_1.Visible = False
        ' 
        ' PicFinalWarning1_1
        ' 
        PicFinalWarning1_1.Location = New System.Drawing.Point(21, 111)
        PicFinalWarning1_1.Name = "PicFinalWarning1_1"
        PicFinalWarning1_1.Size = New System.Drawing.Size(15, 14)
        PicFinalWarning1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicFinalWarning1_1.TabIndex = 101
        PicFinalWarning1_1.TabStop = False
        PicFinalWarning1_1.Visible = False
        ' 
        ' PicStaff1_1
        ' 
        PicStaff1_1.Location = New System.Drawing.Point(42, 111)
        PicStaff1_1.Name = "PicStaff1_1"
        PicStaff1_1.Size = New System.Drawing.Size(14, 14)
        PicStaff1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicStaff1_1.TabIndex = 102
        PicStaff1_1.TabStop = False
        PicStaff1_1.Visible = False
        ' 
        ' PicOverAll1_1
        ' 
        PicOverAll1_1.Location = New System.Drawing.Point(62, 111)
        PicOverAll1_1.Name = "PicOverAll1_1"
        PicOverAll1_1.Size = New System.Drawing.Size(15, 14)
        PicOverAll1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicOverAll1_1.TabIndex = 103
        PicOverAll1_1.TabStop = False
        PicOverAll1_1.Visible = False
        ' 
        ' PicScore1_1
        ' 
        PicScore1_1.Location = New System.Drawing.Point(83, 111)
        PicScore1_1.Name = "PicScore1_1"
        PicScore1_1.Size = New System.Drawing.Size(17, 14)
        PicScore1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicScore1_1.TabIndex = 104
        PicScore1_1.TabStop = False
        PicScore1_1.Visible = False
        ' 
        ' PicRanking1_1
        ' 
        PicRanking1_1.Location = New System.Drawing.Point(106, 111)
        PicRanking1_1.Name = "PicRanking1_1"
        PicRanking1_1.Size = New System.Drawing.Size(16, 14)
        PicRanking1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicRanking1_1.TabIndex = 105
        PicRanking1_1.TabStop = False
        PicRanking1_1.Visible = False
        ' 
        ' PicKiroku1_1
        ' 
        PicKiroku1_1.Location = New System.Drawing.Point(128, 111)
        PicKiroku1_1.Name = "PicKiroku1_1"
        PicKiroku1_1.Size = New System.Drawing.Size(17, 14)
        PicKiroku1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicKiroku1_1.TabIndex = 106
        PicKiroku1_1.TabStop = False
        PicKiroku1_1.Visible = False
        ' 
        ' PicKirokuHyou1_1
        ' 
        PicKirokuHyou1_1.Location = New System.Drawing.Point(151, 111)
        PicKirokuHyou1_1.Name = "PicKirokuHyou1_1"
        PicKirokuHyou1_1.Size = New System.Drawing.Size(14, 14)
        PicKirokuHyou1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicKirokuHyou1_1.TabIndex = 107
        PicKirokuHyou1_1.TabStop = False
        PicKirokuHyou1_1.Visible = False
        ' 
        ' PicCd_Im_0_3
        ' 
        PicCd_Im_0_3.Location = New System.Drawing.Point(171, 111)
        PicCd_Im_0_3.Name = "PicCd_Im_0_3"
        PicCd_Im_0_3.Size = New System.Drawing.Size(16, 14)
        PicCd_Im_0_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicCd_Im_0_3.TabIndex = 108
        PicCd_Im_0_3.TabStop = False
        PicCd_Im_0_3.Visible = False
        ' 
        ' PicCd_Im_0_4
        ' 
        PicCd_Im_0_4.Location = New System.Drawing.Point(193, 111)
        PicCd_Im_0_4.Name = "PicCd_Im_0_4"
        PicCd_Im_0_4.Size = New System.Drawing.Size(16, 14)
        PicCd_Im_0_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicCd_Im_0_4.TabIndex = 109
        PicCd_Im_0_4.TabStop = False
        PicCd_Im_0_4.Visible = False
        ' 
        ' PicLayerImage1_1
        ' 
        PicLayerImage1_1.Location = New System.Drawing.Point(215, 111)
        PicLayerImage1_1.Name = "PicLayerImage1_1"
        PicLayerImage1_1.Size = New System.Drawing.Size(17, 14)
        PicLayerImage1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicLayerImage1_1.TabIndex = 110
        PicLayerImage1_1.TabStop = False
        PicLayerImage1_1.Visible = False
        ' 
        ' PicEnd1_1
        ' 
        PicEnd1_1.Location = New System.Drawing.Point(238, 111)
        PicEnd1_1.Name = "PicEnd1_1"
        PicEnd1_1.Size = New System.Drawing.Size(17, 14)
        PicEnd1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicEnd1_1.TabIndex = 111
        PicEnd1_1.TabStop = False
        PicEnd1_1.Visible = False
        ' 
        ' PicPanel0_0_0_FrObj0_0_1
        ' 
        PicPanel0_0_0_FrObj0_0_1.Location = New System.Drawing.Point(261, 111)
        PicPanel0_0_0_FrObj0_0_1.Name = "PicPanel0_0_0_FrObj0_0_1"
        PicPanel0_0_0_FrObj0_0_1.Size = New System.Drawing.Size(15, 14)
        PicPanel0_0_0_FrObj0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicPanel0_0_0_FrObj0_0_1.TabIndex = 112
        PicPanel0_0_0_FrObj0_0_1.TabStop = False
        PicPanel0_0_0_FrObj0_0_1.Visible = False
        ' 
        ' PicBack0_0_0_Txt0_0_0
        ' 
        PicBack0_0_0_Txt0_0_0.Location = New System.Drawing.Point(282, 111)
        PicBack0_0_0_Txt0_0_0.Name = "PicBack0_0_0_Txt0_0_0"
        PicBack0_0_0_Txt0_0_0.Size = New System.Drawing.Size(16, 14)
        PicBack0_0_0_Txt0_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0_Txt0_0_0.TabIndex = 113
        PicBack0_0_0_Txt0_0_0.TabStop = False
        PicBack0_0_0_Txt0_0_0.Visible = False
        ' 
        ' PicBf1_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(304, 111)
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf1_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(16, 14)
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 114
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf2_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(326, 111)
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf2_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(15, 14)
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 115
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf3_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(347, 111)
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf3_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(15, 14)
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 116
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf4_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(368, 111)
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf4_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(17, 14)
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 117
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf5_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(391, 111)
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf5_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(16, 14)
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 118
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf6_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(413, 111)
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf6_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(16, 14)
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 119
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf7_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(435, 111)
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf7_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(16, 14)
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 120
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf8_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(457, 111)
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf8_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(16, 14)
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 121
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf9_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(479, 111)
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf9_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(16, 14)
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 122
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBf10_0_1_Ptn0_0_1_Bkf0_0_1
        ' 
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.Location = New System.Drawing.Point(501, 111)
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.Name = "PicBf10_0_1_Ptn0_0_1_Bkf0_0_1"
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.Size = New System.Drawing.Size(17, 14)
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.TabIndex = 123
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.TabStop = False
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.Visible = False
        ' 
        ' PicBack0_0_0_f0_0_0
        ' 
        PicBack0_0_0_f0_0_0.Location = New System.Drawing.Point(524, 111)
        PicBack0_0_0_f0_0_0.Name = "PicBack0_0_0_f0_0_0"
        PicBack0_0_0_f0_0_0.Size = New System.Drawing.Size(14, 14)
        PicBack0_0_0_f0_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0_f0_0_0.TabIndex = 124
        PicBack0_0_0_f0_0_0.TabStop = False
        PicBack0_0_0_f0_0_0.Visible = False
        ' 
        ' PicRaystar1
        ' 
        PicRaystar1.Location = New System.Drawing.Point(0, 131)
        PicRaystar1.Name = "PicRaystar1"
        PicRaystar1.Size = New System.Drawing.Size(15, 14)
        PicRaystar1.SizeMode = PictureBoxSizeMode.StretchImage
        PicRaystar1.TabIndex = 125
        PicRaystar1.TabStop = False
        PicRaystar1.Visible = False
        ' 
        ' PicRaystar1_hn1
        ' 
        PicRaystar1_hn1.Location = New System.Drawing.Point(21, 131)
        PicRaystar1_hn1.Name = "PicRaystar1_hn1"
        PicRaystar1_hn1.Size = New System.Drawing.Size(15, 14)
        PicRaystar1_hn1.SizeMode = PictureBoxSizeMode.StretchImage
        PicRaystar1_hn1.TabIndex = 126
        PicRaystar1_hn1.TabStop = False
        PicRaystar1_hn1.Visible = False
        ' 
        ' PicJiki1_1_L_Kou1_1_1
        ' 
        PicJiki1_1_L_Kou1_1_1.Location = New System.Drawing.Point(42, 131)
        PicJiki1_1_L_Kou1_1_1.Name = "PicJiki1_1_L_Kou1_1_1"
        PicJiki1_1_L_Kou1_1_1.Size = New System.Drawing.Size(14, 14)
        PicJiki1_1_L_Kou1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1_L_Kou1_1_1.TabIndex = 127
        PicJiki1_1_L_Kou1_1_1.TabStop = False
        PicJiki1_1_L_Kou1_1_1.Visible = False
        ' 
        ' PicJiki1_2_L_Kou1_1_1
        ' 
        PicJiki1_2_L_Kou1_1_1.Location = New System.Drawing.Point(62, 131)
        PicJiki1_2_L_Kou1_1_1.Name = "PicJiki1_2_L_Kou1_1_1"
        PicJiki1_2_L_Kou1_1_1.Size = New System.Drawing.Size(15, 14)
        PicJiki1_2_L_Kou1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_2_L_Kou1_1_1.TabIndex = 128
        PicJiki1_2_L_Kou1_1_1.TabStop = False
        PicJiki1_2_L_Kou1_1_1.Visible = False
        ' 
        ' PicJiki1_3_L_Kou1_1_1
        ' 
        PicJiki1_3_L_Kou1_1_1.Location = New System.Drawing.Point(83, 131)
        PicJiki1_3_L_Kou1_1_1.Name = "PicJiki1_3_L_Kou1_1_1"
        PicJiki1_3_L_Kou1_1_1.Size = New System.Drawing.Size(17, 14)
        PicJiki1_3_L_Kou1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_3_L_Kou1_1_1.TabIndex = 129
        PicJiki1_3_L_Kou1_1_1.TabStop = False
        PicJiki1_3_L_Kou1_1_1.Visible = False
        ' 
        ' PicStartText1_0
        ' 
        PicStartText1_0.Location = New System.Drawing.Point(106, 131)
        PicStartText1_0.Name = "PicStartText1_0"
        PicStartText1_0.Size = New System.Drawing.Size(16, 14)
        PicStartText1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicStartText1_0.TabIndex = 130
        PicStartText1_0.TabStop = False
        PicStartText1_0.Visible = False
        ' 
        ' PicStartText1_1
        ' 
        PicStartText1_1.Location = New System.Drawing.Point(128, 131)
        PicStartText1_1.Name = "PicStartText1_1"
        PicStartText1_1.Size = New System.Drawing.Size(17, 14)
        PicStartText1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicStartText1_1.TabIndex = 131
        PicStartText1_1.TabStop = False
        PicStartText1_1.Visible = False
        ' 
        ' PicGoodLuck1_1
        ' 
        PicGoodLuck1_1.Location = New System.Drawing.Point(151, 131)
        PicGoodLuck1_1.Name = "PicGoodLuck1_1"
        PicGoodLuck1_1.Size = New System.Drawing.Size(14, 14)
        PicGoodLuck1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicGoodLuck1_1.TabIndex = 132
        PicGoodLuck1_1.TabStop = False
        PicGoodLuck1_1.Visible = False
        ' 
        ' PicMyshot1ygr_s
        ' 
        PicMyshot1ygr_s.Location = New System.Drawing.Point(171, 131)
        PicMyshot1ygr_s.Name = "PicMyshot1ygr_s"
        PicMyshot1ygr_s.Size = New System.Drawing.Size(16, 14)
        PicMyshot1ygr_s.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygr_s.TabIndex = 133
        PicMyshot1ygr_s.TabStop = False
        PicMyshot1ygr_s.Visible = False
        ' 
        ' PicB_Laser0_0_1_Fs0_0_1
        ' 
        PicB_Laser0_0_1_Fs0_0_1.Location = New System.Drawing.Point(193, 131)
        PicB_Laser0_0_1_Fs0_0_1.Name = "PicB_Laser0_0_1_Fs0_0_1"
        PicB_Laser0_0_1_Fs0_0_1.Size = New System.Drawing.Size(16, 14)
        PicB_Laser0_0_1_Fs0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicB_Laser0_0_1_Fs0_0_1.TabIndex = 134
        PicB_Laser0_0_1_Fs0_0_1.TabStop = False
        PicB_Laser0_0_1_Fs0_0_1.Visible = False
        ' 
        ' PicBf4_0_1_Ptn0_0_1_tj
        ' 
        PicBf4_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(215, 131)
        PicBf4_0_1_Ptn0_0_1_tj.Name = "PicBf4_0_1_Ptn0_0_1_tj"
        PicBf4_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(17, 14)
        PicBf4_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf4_0_1_Ptn0_0_1_tj.TabIndex = 135
        PicBf4_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf4_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicBf5_0_1_Ptn0_0_1_tj
        ' 
        PicBf5_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(238, 131)
        PicBf5_0_1_Ptn0_0_1_tj.Name = "PicBf5_0_1_Ptn0_0_1_tj"
        PicBf5_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(17, 14)
        PicBf5_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf5_0_1_Ptn0_0_1_tj.TabIndex = 136
        PicBf5_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf5_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicBf7_0_1_Ptn0_0_1_tj
        ' 
        PicBf7_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(261, 131)
        PicBf7_0_1_Ptn0_0_1_tj.Name = "PicBf7_0_1_Ptn0_0_1_tj"
        PicBf7_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(15, 14)
        PicBf7_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf7_0_1_Ptn0_0_1_tj.TabIndex = 137
        PicBf7_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf7_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicBf8_0_1_Ptn0_0_1_tj
        ' 
        PicBf8_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(282, 131)
        PicBf8_0_1_Ptn0_0_1_tj.Name = "PicBf8_0_1_Ptn0_0_1_tj"
        PicBf8_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(16, 14)
        PicBf8_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf8_0_1_Ptn0_0_1_tj.TabIndex = 138
        PicBf8_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf8_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicBf9_0_1_Ptn0_0_1_tj
        ' 
        PicBf9_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(304, 131)
        PicBf9_0_1_Ptn0_0_1_tj.Name = "PicBf9_0_1_Ptn0_0_1_tj"
        PicBf9_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(16, 14)
        PicBf9_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf9_0_1_Ptn0_0_1_tj.TabIndex = 139
        PicBf9_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf9_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicBf2_0_1_Ptn0_0_1_tj
        ' 
        PicBf2_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(326, 131)
        PicBf2_0_1_Ptn0_0_1_tj.Name = "PicBf2_0_1_Ptn0_0_1_tj"
        PicBf2_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(15, 14)
        PicBf2_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf2_0_1_Ptn0_0_1_tj.TabIndex = 140
        PicBf2_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf2_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicBf6_0_1_Ptn0_0_1_tj
        ' 
        PicBf6_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(347, 131)
        PicBf6_0_1_Ptn0_0_1_tj.Name = "PicBf6_0_1_Ptn0_0_1_tj"
        PicBf6_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(15, 14)
        PicBf6_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf6_0_1_Ptn0_0_1_tj.TabIndex = 141
        PicBf6_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf6_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicBf3_0_1_Ptn0_0_1_tj
        ' 
        PicBf3_0_1_Ptn0_0_1_tj.Location = New System.Drawing.Point(368, 131)
        PicBf3_0_1_Ptn0_0_1_tj.Name = "PicBf3_0_1_Ptn0_0_1_tj"
        PicBf3_0_1_Ptn0_0_1_tj.Size = New System.Drawing.Size(17, 14)
        PicBf3_0_1_Ptn0_0_1_tj.SizeMode = PictureBoxSizeMode.StretchImage
        PicBf3_0_1_Ptn0_0_1_tj.TabIndex = 142
        PicBf3_0_1_Ptn0_0_1_tj.TabStop = False
        PicBf3_0_1_Ptn0_0_1_tj.Visible = False
        ' 
        ' PicJbk1_1_0
        ' 
        PicJbk1_1_0.Location = New System.Drawing.Point(391, 131)
        PicJbk1_1_0.Name = "PicJbk1_1_0"
        PicJbk1_1_0.Size = New System.Drawing.Size(16, 14)
        PicJbk1_1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk1_1_0.TabIndex = 143
        PicJbk1_1_0.TabStop = False
        PicJbk1_1_0.Visible = False
        ' 
        ' PicJbk1_1_0_Bkf1_1_0
        ' 
        PicJbk1_1_0_Bkf1_1_0.Location = New System.Drawing.Point(413, 131)
        PicJbk1_1_0_Bkf1_1_0.Name = "PicJbk1_1_0_Bkf1_1_0"
        PicJbk1_1_0_Bkf1_1_0.Size = New System.Drawing.Size(16, 14)
        PicJbk1_1_0_Bkf1_1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk1_1_0_Bkf1_1_0.TabIndex = 144
        PicJbk1_1_0_Bkf1_1_0.TabStop = False
        PicJbk1_1_0_Bkf1_1_0.Visible = False
        ' 
        ' PicMyshot1y_R1_1_e1_1
        ' 
        PicMyshot1y_R1_1_e1_1.Location = New System.Drawing.Point(435, 131)
        PicMyshot1y_R1_1_e1_1.Name = "PicMyshot1y_R1_1_e1_1"
        PicMyshot1y_R1_1_e1_1.Size = New System.Drawing.Size(16, 14)
        PicMyshot1y_R1_1_e1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1y_R1_1_e1_1.TabIndex = 145
        PicMyshot1y_R1_1_e1_1.TabStop = False
        PicMyshot1y_R1_1_e1_1.Visible = False
        ' 
        ' PicJiki1_1_S_Bf1_1
        ' 
        PicJiki1_1_S_Bf1_1.Location = New System.Drawing.Point(457, 131)
        PicJiki1_1_S_Bf1_1.Name = "PicJiki1_1_S_Bf1_1"
        PicJiki1_1_S_Bf1_1.Size = New System.Drawing.Size(16, 14)
        PicJiki1_1_S_Bf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1_S_Bf1_1.TabIndex = 146
        PicJiki1_1_S_Bf1_1.TabStop = False
        PicJiki1_1_S_Bf1_1.Visible = False
        ' 
        ' PicJiki1_2_S_Bf1_1
        ' 
        PicJiki1_2_S_Bf1_1.Location = New System.Drawing.Point(479, 131)
        PicJiki1_2_S_Bf1_1.Name = "PicJiki1_2_S_Bf1_1"
        PicJiki1_2_S_Bf1_1.Size = New System.Drawing.Size(16, 14)
        PicJiki1_2_S_Bf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_2_S_Bf1_1.TabIndex = 147
        PicJiki1_2_S_Bf1_1.TabStop = False
        PicJiki1_2_S_Bf1_1.Visible = False
        ' 
        ' PicJiki1_3_S_Bf1_1
        ' 
        PicJiki1_3_S_Bf1_1.Location = New System.Drawing.Point(501, 131)
        PicJiki1_3_S_Bf1_1.Name = "PicJiki1_3_S_Bf1_1"
        PicJiki1_3_S_Bf1_1.Size = New System.Drawing.Size(17, 14)
        PicJiki1_3_S_Bf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_3_S_Bf1_1.TabIndex = 148
        PicJiki1_3_S_Bf1_1.TabStop = False
        PicJiki1_3_S_Bf1_1.Visible = False
        ' 
        ' PicJiki1_1_S_Bf1_1_Bkf1_1
        ' 
        PicJiki1_1_S_Bf1_1_Bkf1_1.Location = New System.Drawing.Point(524, 131)
        PicJiki1_1_S_Bf1_1_Bkf1_1.Name = "PicJiki1_1_S_Bf1_1_Bkf1_1"
        PicJiki1_1_S_Bf1_1_Bkf1_1.Size = New System.Drawing.Size(14, 14)
        PicJiki1_1_S_Bf1_1_Bkf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1_S_Bf1_1_Bkf1_1.TabIndex = 149
        PicJiki1_1_S_Bf1_1_Bkf1_1.TabStop = False
        PicJiki1_1_S_Bf1_1_Bkf1_1.Visible = False
        ' 
        ' PicJiki1_2_S_Bf1_1_Bkf1_1
        ' 
        PicJiki1_2_S_Bf1_1_Bkf1_1.Location = New System.Drawing.Point(0, 151)
        PicJiki1_2_S_Bf1_1_Bkf1_1.Name = "PicJiki1_2_S_Bf1_1_Bkf1_1"
        PicJiki1_2_S_Bf1_1_Bkf1_1.Size = New System.Drawing.Size(15, 13)
        PicJiki1_2_S_Bf1_1_Bkf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_2_S_Bf1_1_Bkf1_1.TabIndex = 150
        PicJiki1_2_S_Bf1_1_Bkf1_1.TabStop = False
        PicJiki1_2_S_Bf1_1_Bkf1_1.Visible = False
        ' 
        ' PicJiki1_3_S_Bf1_1_Bkf1_1
        ' 
        PicJiki1_3_S_Bf1_1_Bkf1_1.Location = New System.Drawing.Point(22, 151)
        PicJiki1_3_S_Bf1_1_Bkf1_1.Name = "PicJiki1_3_S_Bf1_1_Bkf1_1"
        PicJiki1_3_S_Bf1_1_Bkf1_1.Size = New System.Drawing.Size(14, 13)
        PicJiki1_3_S_Bf1_1_Bkf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_3_S_Bf1_1_Bkf1_1.TabIndex = 151
        PicJiki1_3_S_Bf1_1_Bkf1_1.TabStop = False
        PicJiki1_3_S_Bf1_1_Bkf1_1.Visible = False
        ' 
        ' PicJbk_Laser0_0_1_Ptn0_0_1
        ' 
        PicJbk_Laser0_0_1_Ptn0_0_1.Location = New System.Drawing.Point(42, 151)
        PicJbk_Laser0_0_1_Ptn0_0_1.Name = "PicJbk_Laser0_0_1_Ptn0_0_1"
        PicJbk_Laser0_0_1_Ptn0_0_1.Size = New System.Drawing.Size(14, 13)
        PicJbk_Laser0_0_1_Ptn0_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk_Laser0_0_1_Ptn0_0_1.TabIndex = 152
        PicJbk_Laser0_0_1_Ptn0_0_1.TabStop = False
        PicJbk_Laser0_0_1_Ptn0_0_1.Visible = False
        ' 
        ' PicJbk1_2_0
        ' 
        PicJbk1_2_0.Location = New System.Drawing.Point(62, 151)
        PicJbk1_2_0.Name = "PicJbk1_2_0"
        PicJbk1_2_0.Size = New System.Drawing.Size(15, 13)
        PicJbk1_2_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk1_2_0.TabIndex = 153
        PicJbk1_2_0.TabStop = False
        PicJbk1_2_0.Visible = False
        ' 
        ' PicJbk1_2_0_Bkf1_1_0
        ' 
        PicJbk1_2_0_Bkf1_1_0.Location = New System.Drawing.Point(83, 151)
        PicJbk1_2_0_Bkf1_1_0.Name = "PicJbk1_2_0_Bkf1_1_0"
        PicJbk1_2_0_Bkf1_1_0.Size = New System.Drawing.Size(17, 13)
        PicJbk1_2_0_Bkf1_1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk1_2_0_Bkf1_1_0.TabIndex = 154
        PicJbk1_2_0_Bkf1_1_0.TabStop = False
        PicJbk1_2_0_Bkf1_1_0.Visible = False
        ' 
        ' PicJbk_Laser0_0_1_Ptn0_0_2
        ' 
        PicJbk_Laser0_0_1_Ptn0_0_2.Location = New System.Drawing.Point(106, 151)
        PicJbk_Laser0_0_1_Ptn0_0_2.Name = "PicJbk_Laser0_0_1_Ptn0_0_2"
        PicJbk_Laser0_0_1_Ptn0_0_2.Size = New System.Drawing.Size(16, 13)
        PicJbk_Laser0_0_1_Ptn0_0_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk_Laser0_0_1_Ptn0_0_2.TabIndex = 155
        PicJbk_Laser0_0_1_Ptn0_0_2.TabStop = False
        PicJbk_Laser0_0_1_Ptn0_0_2.Visible = False
        ' 
        ' PicJbk1_3_0
        ' 
        PicJbk1_3_0.Location = New System.Drawing.Point(128, 151)
        PicJbk1_3_0.Name = "PicJbk1_3_0"
        PicJbk1_3_0.Size = New System.Drawing.Size(17, 13)
        PicJbk1_3_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk1_3_0.TabIndex = 156
        PicJbk1_3_0.TabStop = False
        PicJbk1_3_0.Visible = False
        ' 
        ' PicJbk1_3_0_Bkf1_1_0
        ' 
        PicJbk1_3_0_Bkf1_1_0.Location = New System.Drawing.Point(151, 151)
        PicJbk1_3_0_Bkf1_1_0.Name = "PicJbk1_3_0_Bkf1_1_0"
        PicJbk1_3_0_Bkf1_1_0.Size = New System.Drawing.Size(14, 13)
        PicJbk1_3_0_Bkf1_1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbk1_3_0_Bkf1_1_0.TabIndex = 157
        PicJbk1_3_0_Bkf1_1_0.TabStop = False
        PicJbk1_3_0_Bkf1_1_0.Visible = False
        ' 
        ' PicEndCg_01
        ' 
        PicEndCg_01.Location = New System.Drawing.Point(171, 151)
        PicEndCg_01.Name = "PicEndCg_01"
        PicEndCg_01.Size = New System.Drawing.Size(16, 13)
        PicEndCg_01.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_01.TabIndex = 158
        PicEndCg_01.TabStop = False
        PicEndCg_01.Visible = False
        ' 
        ' PicEndCg_02
        ' 
        PicEndCg_02.Location = New System.Drawing.Point(193, 151)
        PicEndCg_02.Name = "PicEndCg_02"
        PicEndCg_02.Size = New System.Drawing.Size(16, 13)
        PicEndCg_02.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_02.TabIndex = 159
        PicEndCg_02.TabStop = False
        PicEndCg_02.Visible = False
        ' 
        ' PicEndCg_03
        ' 
        PicEndCg_03.Location = New System.Drawing.Point(215, 151)
        PicEndCg_03.Name = "PicEndCg_03"
        PicEndCg_03.Size = New System.Drawing.Size(17, 13)
        PicEndCg_03.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_03.TabIndex = 160
        PicEndCg_03.TabStop = False
        PicEndCg_03.Visible = False
        ' 
        ' PicEndCg_04
        ' 
        PicEndCg_04.Location = New System.Drawing.Point(238, 151)
        PicEndCg_04.Name = "PicEndCg_04"
        PicEndCg_04.Size = New System.Drawing.Size(17, 13)
        PicEndCg_04.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_04.TabIndex = 161
        PicEndCg_04.TabStop = False
        PicEndCg_04.Visible = False
        ' 
        ' PicEndCg_05
        ' 
        PicEndCg_05.Location = New System.Drawing.Point(261, 151)
        PicEndCg_05.Name = "PicEndCg_05"
        PicEndCg_05.Size = New System.Drawing.Size(15, 13)
        PicEndCg_05.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_05.TabIndex = 162
        PicEndCg_05.TabStop = False
        PicEndCg_05.Visible = False
        ' 
        ' PicEndCg_06
        ' 
        PicEndCg_06.Location = New System.Drawing.Point(282, 151)
        PicEndCg_06.Name = "PicEndCg_06"
        PicEndCg_06.Size = New System.Drawing.Size(16, 13)
        PicEndCg_06.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_06.TabIndex = 163
        PicEndCg_06.TabStop = False
        PicEndCg_06.Visible = False
        ' 
        ' PicEndCg_07
        ' 
        PicEndCg_07.Location = New System.Drawing.Point(304, 151)
        PicEndCg_07.Name = "PicEndCg_07"
        PicEndCg_07.Size = New System.Drawing.Size(16, 13)
        PicEndCg_07.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_07.TabIndex = 164
        PicEndCg_07.TabStop = False
        PicEndCg_07.Visible = False
        ' 
        ' PicEndCg_08
        ' 
        PicEndCg_08.Location = New System.Drawing.Point(326, 151)
        PicEndCg_08.Name = "PicEndCg_08"
        PicEndCg_08.Size = New System.Drawing.Size(15, 13)
        PicEndCg_08.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_08.TabIndex = 165
        PicEndCg_08.TabStop = False
        PicEndCg_08.Visible = False
        ' 
        ' PicEndCg_09
        ' 
        PicEndCg_09.Location = New System.Drawing.Point(347, 151)
        PicEndCg_09.Name = "PicEndCg_09"
        PicEndCg_09.Size = New System.Drawing.Size(15, 13)
        PicEndCg_09.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_09.TabIndex = 166
        PicEndCg_09.TabStop = False
        PicEndCg_09.Visible = False
        ' 
        ' PicEndCg_10
        ' 
        PicEndCg_10.Location = New System.Drawing.Point(368, 151)
        PicEndCg_10.Name = "PicEndCg_10"
        PicEndCg_10.Size = New System.Drawing.Size(17, 13)
        PicEndCg_10.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_10.TabIndex = 167
        PicEndCg_10.TabStop = False
        PicEndCg_10.Visible = False
        ' 
        ' PicEndCg_11
        ' 
        PicEndCg_11.Location = New System.Drawing.Point(391, 151)
        PicEndCg_11.Name = "PicEndCg_11"
        PicEndCg_11.Size = New System.Drawing.Size(16, 13)
        PicEndCg_11.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_11.TabIndex = 168
        PicEndCg_11.TabStop = False
        PicEndCg_11.Visible = False
        ' 
        ' PicEndCg_12
        ' 
        PicEndCg_12.Location = New System.Drawing.Point(413, 151)
        PicEndCg_12.Name = "PicEndCg_12"
        PicEndCg_12.Size = New System.Drawing.Size(16, 13)
        PicEndCg_12.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_12.TabIndex = 169
        PicEndCg_12.TabStop = False
        PicEndCg_12.Visible = False
        ' 
        ' PicEndCg_13
        ' 
        PicEndCg_13.Location = New System.Drawing.Point(435, 151)
        PicEndCg_13.Name = "PicEndCg_13"
        PicEndCg_13.Size = New System.Drawing.Size(16, 13)
        PicEndCg_13.SizeMode = PictureBoxSizeMode.StretchImage
        PicEndCg_13.TabIndex = 170
        PicEndCg_13.TabStop = False
        PicEndCg_13.Visible = False
        ' 
        ' PicTitle00
        ' 
        PicTitle00.Location = New System.Drawing.Point(457, 151)
        PicTitle00.Name = "PicTitle00"
        PicTitle00.Size = New System.Drawing.Size(16, 13)
        PicTitle00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle00.TabIndex = 171
        PicTitle00.TabStop = False
        PicTitle00.Visible = False
        ' 
        ' PicTeki1_0_1_Hd1_0_1
        ' 
        PicTeki1_0_1_Hd1_0_1.Location = New System.Drawing.Point(479, 151)
        PicTeki1_0_1_Hd1_0_1.Name = "PicTeki1_0_1_Hd1_0_1"
        PicTeki1_0_1_Hd1_0_1.Size = New System.Drawing.Size(16, 13)
        PicTeki1_0_1_Hd1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_1_Hd1_0_1.TabIndex = 172
        PicTeki1_0_1_Hd1_0_1.TabStop = False
        PicTeki1_0_1_Hd1_0_1.Visible = False
        ' 
        ' PicTeki1_0_1_Hu1_0_1
        ' 
        PicTeki1_0_1_Hu1_0_1.Location = New System.Drawing.Point(501, 151)
        PicTeki1_0_1_Hu1_0_1.Name = "PicTeki1_0_1_Hu1_0_1"
        PicTeki1_0_1_Hu1_0_1.Size = New System.Drawing.Size(17, 13)
        PicTeki1_0_1_Hu1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_1_Hu1_0_1.TabIndex = 173
        PicTeki1_0_1_Hu1_0_1.TabStop = False
        PicTeki1_0_1_Hu1_0_1.Visible = False
        ' 
        ' PicTeki1_0_1_Ht1_0_1
        ' 
        PicTeki1_0_1_Ht1_0_1.Location = New System.Drawing.Point(524, 151)
        PicTeki1_0_1_Ht1_0_1.Name = "PicTeki1_0_1_Ht1_0_1"
        PicTeki1_0_1_Ht1_0_1.Size = New System.Drawing.Size(14, 13)
        PicTeki1_0_1_Ht1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_1_Ht1_0_1.TabIndex = 174
        PicTeki1_0_1_Ht1_0_1.TabStop = False
        PicTeki1_0_1_Ht1_0_1.Visible = False
        ' 
        ' PicTeki2_0_1_Hd1_0_1
        ' 
        PicTeki2_0_1_Hd1_0_1.Location = New System.Drawing.Point(0, 170)
        PicTeki2_0_1_Hd1_0_1.Name = "PicTeki2_0_1_Hd1_0_1"
        PicTeki2_0_1_Hd1_0_1.Size = New System.Drawing.Size(15, 14)
        PicTeki2_0_1_Hd1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki2_0_1_Hd1_0_1.TabIndex = 175
        PicTeki2_0_1_Hd1_0_1.TabStop = False
        PicTeki2_0_1_Hd1_0_1.Visible = False
        ' 
        ' PicTeki2_0_1_Hu1_0_1
        ' 
        PicTeki2_0_1_Hu1_0_1.Location = New System.Drawing.Point(21, 170)
        PicTeki2_0_1_Hu1_0_1.Name = "PicTeki2_0_1_Hu1_0_1"
        PicTeki2_0_1_Hu1_0_1.Size = New System.Drawing.Size(15, 14)
        PicTeki2_0_1_Hu1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki2_0_1_Hu1_0_1.TabIndex = 176
        PicTeki2_0_1_Hu1_0_1.TabStop = False
        PicTeki2_0_1_Hu1_0_1.Visible = False
        ' 
        ' PicTeki2_0_1_Ht1_0_1
        ' 
        PicTeki2_0_1_Ht1_0_1.Location = New System.Drawing.Point(42, 170)
        PicTeki2_0_1_Ht1_0_1.Name = "PicTeki2_0_1_Ht1_0_1"
        PicTeki2_0_1_Ht1_0_1.Size = New System.Drawing.Size(14, 14)
        PicTeki2_0_1_Ht1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki2_0_1_Ht1_0_1.TabIndex = 177
        PicTeki2_0_1_Ht1_0_1.TabStop = False
        PicTeki2_0_1_Ht1_0_1.Visible = False
        ' 
        ' PicTeki1_0_1_Ht1_0_2
        ' 
        PicTeki1_0_1_Ht1_0_2.Location = New System.Drawing.Point(62, 170)
        PicTeki1_0_1_Ht1_0_2.Name = "PicTeki1_0_1_Ht1_0_2"
        PicTeki1_0_1_Ht1_0_2.Size = New System.Drawing.Size(15, 14)
        PicTeki1_0_1_Ht1_0_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_1_Ht1_0_2.TabIndex = 178
        PicTeki1_0_1_Ht1_0_2.TabStop = False
        PicTeki1_0_1_Ht1_0_2.Visible = False
        ' 
        ' PicTeki3_0_1_Hd1_0_1
        ' 
        PicTeki3_0_1_Hd1_0_1.Location = New System.Drawing.Point(83, 170)
        PicTeki3_0_1_Hd1_0_1.Name = "PicTeki3_0_1_Hd1_0_1"
        PicTeki3_0_1_Hd1_0_1.Size = New System.Drawing.Size(17, 14)
        PicTeki3_0_1_Hd1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki3_0_1_Hd1_0_1.TabIndex = 179
        PicTeki3_0_1_Hd1_0_1.TabStop = False
        PicTeki3_0_1_Hd1_0_1.Visible = False
        ' 
        ' PicTeki3_0_1_Hu1_0_1
        ' 
        PicTeki3_0_1_Hu1_0_1.Location = New System.Drawing.Point(106, 170)
        PicTeki3_0_1_Hu1_0_1.Name = "PicTeki3_0_1_Hu1_0_1"
        PicTeki3_0_1_Hu1_0_1.Size = New System.Drawing.Size(16, 14)
        PicTeki3_0_1_Hu1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki3_0_1_Hu1_0_1.TabIndex = 180
        PicTeki3_0_1_Hu1_0_1.TabStop = False
        PicTeki3_0_1_Hu1_0_1.Visible = False
        ' 
        ' PicTeki3_0_1_Ht1_0_1
        ' 
        PicTeki3_0_1_Ht1_0_1.Location = New System.Drawing.Point(128, 170)
        PicTeki3_0_1_Ht1_0_1.Name = "PicTeki3_0_1_Ht1_0_1"
        PicTeki3_0_1_Ht1_0_1.Size = New System.Drawing.Size(17, 14)
        PicTeki3_0_1_Ht1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki3_0_1_Ht1_0_1.TabIndex = 181
        PicTeki3_0_1_Ht1_0_1.TabStop = False
        PicTeki3_0_1_Ht1_0_1.Visible = False
        ' 
        ' PicBack0_0_0_FrObj4_0_1
        ' 
        PicBack0_0_0_FrObj4_0_1.Location = New System.Drawing.Point(151, 170)
        PicBack0_0_0_FrObj4_0_1.Name = "PicBack0_0_0_FrObj4_0_1"
        PicBack0_0_0_FrObj4_0_1.Size = New System.Drawing.Size(14, 14)
        PicBack0_0_0_FrObj4_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0_FrObj4_0_1.TabIndex = 182
        PicBack0_0_0_FrObj4_0_1.TabStop = False
        PicBack0_0_0_FrObj4_0_1.Visible = False
        ' 
        ' PicGage_En_0_0_00
        ' 
        PicGage_En_0_0_00.Location = New System.Drawing.Point(171, 170)
        PicGage_En_0_0_00.Name = "PicGage_En_0_0_00"
        PicGage_En_0_0_00.Size = New System.Drawing.Size(16, 14)
        PicGage_En_0_0_00.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_0_0_00.TabIndex = 183
        PicGage_En_0_0_00.TabStop = False
        PicGage_En_0_0_00.Visible = False
        ' 
        ' PicGage_En_0_0_01
        ' 
        PicGage_En_0_0_01.Location = New System.Drawing.Point(193, 170)
        PicGage_En_0_0_01.Name = "PicGage_En_0_0_01"
        PicGage_En_0_0_01.Size = New System.Drawing.Size(16, 14)
        PicGage_En_0_0_01.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_0_0_01.TabIndex = 184
        PicGage_En_0_0_01.TabStop = False
        PicGage_En_0_0_01.Visible = False
        ' 
        ' PicGage_En_0_0_02
        ' 
        PicGage_En_0_0_02.Location = New System.Drawing.Point(215, 170)
        PicGage_En_0_0_02.Name = "PicGage_En_0_0_02"
        PicGage_En_0_0_02.Size = New System.Drawing.Size(17, 14)
        PicGage_En_0_0_02.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_0_0_02.TabIndex = 185
        PicGage_En_0_0_02.TabStop = False
        PicGage_En_0_0_02.Visible = False
        ' 
        ' PicGage_En_0_0_03
        ' 
        PicGage_En_0_0_03.Location = New System.Drawing.Point(238, 170)
        PicGage_En_0_0_03.Name = "PicGage_En_0_0_03"
        PicGage_En_0_0_03.Size = New System.Drawing.Size(17, 14)
        PicGage_En_0_0_03.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_0_0_03.TabIndex = 186
        PicGage_En_0_0_03.TabStop = False
        PicGage_En_0_0_03.Visible = False
        ' 
        ' PicGage_En_0_0_04
        ' 
        PicGage_En_0_0_04.Location = New System.Drawing.Point(261, 170)
        PicGage_En_0_0_04.Name = "PicGage_En_0_0_04"
        PicGage_En_0_0_04.Size = New System.Drawing.Size(15, 14)
        PicGage_En_0_0_04.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_0_0_04.TabIndex = 187
        PicGage_En_0_0_04.TabStop = False
        PicGage_En_0_0_04.Visible = False
        ' 
        ' PicGage_En_0_0_05
        ' 
        PicGage_En_0_0_05.Location = New System.Drawing.Point(282, 170)
        PicGage_En_0_0_05.Name = "PicGage_En_0_0_05"
        PicGage_En_0_0_05.Size = New System.Drawing.Size(16, 14)
        PicGage_En_0_0_05.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_0_0_05.TabIndex = 188
        PicGage_En_0_0_05.TabStop = False
        PicGage_En_0_0_05.Visible = False
        ' 
        ' PicGage_En_1_0_01
        ' 
        PicGage_En_1_0_01.Location = New System.Drawing.Point(304, 170)
        PicGage_En_1_0_01.Name = "PicGage_En_1_0_01"
        PicGage_En_1_0_01.Size = New System.Drawing.Size(16, 14)
        PicGage_En_1_0_01.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_1_0_01.TabIndex = 189
        PicGage_En_1_0_01.TabStop = False
        PicGage_En_1_0_01.Visible = False
        ' 
        ' PicGage_En_1_0_02
        ' 
        PicGage_En_1_0_02.Location = New System.Drawing.Point(326, 170)
        PicGage_En_1_0_02.Name = "PicGage_En_1_0_02"
        PicGage_En_1_0_02.Size = New System.Drawing.Size(15, 14)
        PicGage_En_1_0_02.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_1_0_02.TabIndex = 190
        PicGage_En_1_0_02.TabStop = False
        PicGage_En_1_0_02.Visible = False
        ' 
        ' PicGage_En_1_0_03
        ' 
        PicGage_En_1_0_03.Location = New System.Drawing.Point(347, 170)
        PicGage_En_1_0_03.Name = "PicGage_En_1_0_03"
        PicGage_En_1_0_03.Size = New System.Drawing.Size(15, 14)
        PicGage_En_1_0_03.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_1_0_03.TabIndex = 191
        PicGage_En_1_0_03.TabStop = False
        PicGage_En_1_0_03.Visible = False
        ' 
        ' PicGage_En_1_0_04
        ' 
        PicGage_En_1_0_04.Location = New System.Drawing.Point(368, 170)
        PicGage_En_1_0_04.Name = "PicGage_En_1_0_04"
        PicGage_En_1_0_04.Size = New System.Drawing.Size(17, 14)
        PicGage_En_1_0_04.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_1_0_04.TabIndex = 192
        PicGage_En_1_0_04.TabStop = False
        PicGage_En_1_0_04.Visible = False
        ' 
        ' PicGage_En_1_0_05
        ' 
        PicGage_En_1_0_05.Location = New System.Drawing.Point(391, 170)
        PicGage_En_1_0_05.Name = "PicGage_En_1_0_05"
        PicGage_En_1_0_05.Size = New System.Drawing.Size(16, 14)
        PicGage_En_1_0_05.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_1_0_05.TabIndex = 193
        PicGage_En_1_0_05.TabStop = False
        PicGage_En_1_0_05.Visible = False
        ' 
        ' PicGage_En_2_0_01
        ' 
        PicGage_En_2_0_01.Location = New System.Drawing.Point(413, 170)
        PicGage_En_2_0_01.Name = "PicGage_En_2_0_01"
        PicGage_En_2_0_01.Size = New System.Drawing.Size(16, 14)
        PicGage_En_2_0_01.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_2_0_01.TabIndex = 194
        PicGage_En_2_0_01.TabStop = False
        PicGage_En_2_0_01.Visible = False
        ' 
        ' PicGage_En_2_0_02
        ' 
        PicGage_En_2_0_02.Location = New System.Drawing.Point(435, 170)
        PicGage_En_2_0_02.Name = "PicGage_En_2_0_02"
        PicGage_En_2_0_02.Size = New System.Drawing.Size(16, 14)
        PicGage_En_2_0_02.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_2_0_02.TabIndex = 195
        PicGage_En_2_0_02.TabStop = False
        PicGage_En_2_0_02.Visible = False
        ' 
        ' PicGage_En_2_0_03
        ' 
        PicGage_En_2_0_03.Location = New System.Drawing.Point(457, 170)
        PicGage_En_2_0_03.Name = "PicGage_En_2_0_03"
        PicGage_En_2_0_03.Size = New System.Drawing.Size(16, 14)
        PicGage_En_2_0_03.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_2_0_03.TabIndex = 196
        PicGage_En_2_0_03.TabStop = False
        PicGage_En_2_0_03.Visible = False
        ' 
        ' PicGage_En_2_0_04
        ' 
        PicGage_En_2_0_04.Location = New System.Drawing.Point(479, 170)
        PicGage_En_2_0_04.Name = "PicGage_En_2_0_04"
        PicGage_En_2_0_04.Size = New System.Drawing.Size(16, 14)
        PicGage_En_2_0_04.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_2_0_04.TabIndex = 197
        PicGage_En_2_0_04.TabStop = False
        PicGage_En_2_0_04.Visible = False
        ' 
        ' PicGage_En_2_0_05
        ' 
        PicGage_En_2_0_05.Location = New System.Drawing.Point(501, 170)
        PicGage_En_2_0_05.Name = "PicGage_En_2_0_05"
        PicGage_En_2_0_05.Size = New System.Drawing.Size(17, 14)
        PicGage_En_2_0_05.SizeMode = PictureBoxSizeMode.StretchImage
        PicGage_En_2_0_05.TabIndex = 198
        PicGage_En_2_0_05.TabStop = False
        PicGage_En_2_0_05.Visible = False
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, TimerToolStripMenuItem, OptionToolStripMenuItem, PlayStyleToolStripMenuItem, ShotToolStripMenuItem, PlayerToolStripMenuItem, AutoPlayToolStripMenuItem, ScreenToolStripMenuItem, AboutToolStripMenuItem})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New System.Drawing.Size(126, 202)
        ' 
        ' FileToolStripMenuItem
        ' 
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ExitToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        FileToolStripMenuItem.Text = "File"
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.CheckOnClick = True
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' TimerToolStripMenuItem
        ' 
        TimerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Timer5ToolStripMenuItem, Timer10ToolStripMenuItem, Timer15ToolStripMenuItem, Timer20ToolStripMenuItem, Timer25ToolStripMenuItem, Timer30ToolStripMenuItem, Timer35ToolStripMenuItem, Timer40ToolStripMenuItem, Timer45ToolStripMenuItem, Timer50ToolStripMenuItem, Timer60ToolStripMenuItem, Timer70ToolStripMenuItem, Timer80ToolStripMenuItem})
        TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        TimerToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        TimerToolStripMenuItem.Text = "Timer"
        ' 
        ' Timer5ToolStripMenuItem
        ' 
        Timer5ToolStripMenuItem.CheckOnClick = True
        Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Timer5ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer5ToolStripMenuItem.Text = "Timer 5"
        ' 
        ' Timer10ToolStripMenuItem
        ' 
        Timer10ToolStripMenuItem.CheckOnClick = True
        Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Timer10ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer10ToolStripMenuItem.Text = "Timer 10"
        ' 
        ' Timer15ToolStripMenuItem
        ' 
        Timer15ToolStripMenuItem.CheckOnClick = True
        Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Timer15ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer15ToolStripMenuItem.Text = "Timer 15"
        ' 
        ' Timer20ToolStripMenuItem
        ' 
        Timer20ToolStripMenuItem.CheckOnClick = True
        Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Timer20ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer20ToolStripMenuItem.Text = "Timer 20"
        ' 
        ' Timer25ToolStripMenuItem
        ' 
        Timer25ToolStripMenuItem.CheckOnClick = True
        Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Timer25ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer25ToolStripMenuItem.Text = "Timer 25"
        ' 
        ' Timer30ToolStripMenuItem
        ' 
        Timer30ToolStripMenuItem.CheckOnClick = True
        Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Timer30ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer30ToolStripMenuItem.Text = "Timer 30"
        ' 
        ' Timer35ToolStripMenuItem
        ' 
        Timer35ToolStripMenuItem.CheckOnClick = True
        Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Timer35ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer35ToolStripMenuItem.Text = "Timer 35"
        ' 
        ' Timer40ToolStripMenuItem
        ' 
        Timer40ToolStripMenuItem.CheckOnClick = True
        Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Timer40ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer40ToolStripMenuItem.Text = "Timer 40"
        ' 
        ' Timer45ToolStripMenuItem
        ' 
        Timer45ToolStripMenuItem.CheckOnClick = True
        Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Timer45ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer45ToolStripMenuItem.Text = "Timer 45"
        ' 
        ' Timer50ToolStripMenuItem
        ' 
        Timer50ToolStripMenuItem.CheckOnClick = True
        Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Timer50ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer50ToolStripMenuItem.Text = "Timer 50"
        ' 
        ' Timer60ToolStripMenuItem
        ' 
        Timer60ToolStripMenuItem.CheckOnClick = True
        Timer60ToolStripMenuItem.Name = "Timer60ToolStripMenuItem"
        Timer60ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer60ToolStripMenuItem.Text = "Timer 60"
        ' 
        ' Timer70ToolStripMenuItem
        ' 
        Timer70ToolStripMenuItem.CheckOnClick = True
        Timer70ToolStripMenuItem.Name = "Timer70ToolStripMenuItem"
        Timer70ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer70ToolStripMenuItem.Text = "Timer 70"
        ' 
        ' Timer80ToolStripMenuItem
        ' 
        Timer80ToolStripMenuItem.CheckOnClick = True
        Timer80ToolStripMenuItem.Name = "Timer80ToolStripMenuItem"
        Timer80ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Timer80ToolStripMenuItem.Text = "Timer 80"
        ' 
        ' OptionToolStripMenuItem
        ' 
        OptionToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {BgmToolStripMenuItem, GageToolStripMenuItem, DToolStripMenuItem, FilterToolStripMenuItem, ScoreToolStripMenuItem, StopToolStripMenuItem, FormToolStripMenuItem})
        OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        OptionToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        OptionToolStripMenuItem.Text = "Option"
        ' 
        ' BgmToolStripMenuItem
        ' 
        BgmToolStripMenuItem.CheckOnClick = True
        BgmToolStripMenuItem.Name = "BgmToolStripMenuItem"
        BgmToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        BgmToolStripMenuItem.Text = "Bgm"
        ' 
        ' GageToolStripMenuItem
        ' 
        GageToolStripMenuItem.CheckOnClick = True
        GageToolStripMenuItem.Name = "GageToolStripMenuItem"
        GageToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        GageToolStripMenuItem.Text = "Gage"
        ' 
        ' DToolStripMenuItem
        ' 
        DToolStripMenuItem.CheckOnClick = True
        DToolStripMenuItem.Name = "DToolStripMenuItem"
        DToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        DToolStripMenuItem.Text = "2.1D"
        ' 
        ' FilterToolStripMenuItem
        ' 
        FilterToolStripMenuItem.CheckOnClick = True
        FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        FilterToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        FilterToolStripMenuItem.Text = "Filter"
        ' 
        ' ScoreToolStripMenuItem
        ' 
        ScoreToolStripMenuItem.CheckOnClick = True
        ScoreToolStripMenuItem.Name = "ScoreToolStripMenuItem"
        ScoreToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        ScoreToolStripMenuItem.Text = "Score"
        ' 
        ' StopToolStripMenuItem
        ' 
        StopToolStripMenuItem.CheckOnClick = True
        StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        StopToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        StopToolStripMenuItem.Text = "Stop"
        ' 
        ' FormToolStripMenuItem
        ' 
        FormToolStripMenuItem.CheckOnClick = True
        FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        FormToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        FormToolStripMenuItem.Text = "Form"
        ' 
        ' PlayStyleToolStripMenuItem
        ' 
        PlayStyleToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {LockMarkToolStripMenuItem, LockLaserToolStripMenuItem, BladeCircleToolStripMenuItem, SpeedUpToolStripMenuItem, MutekiModeToolStripMenuItem, MousePlayToolStripMenuItem})
        PlayStyleToolStripMenuItem.Name = "PlayStyleToolStripMenuItem"
        PlayStyleToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        PlayStyleToolStripMenuItem.Text = "PlayStyle"
        ' 
        ' LockMarkToolStripMenuItem
        ' 
        LockMarkToolStripMenuItem.CheckOnClick = True
        LockMarkToolStripMenuItem.Name = "LockMarkToolStripMenuItem"
        LockMarkToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        LockMarkToolStripMenuItem.Text = "LockMark"
        ' 
        ' LockLaserToolStripMenuItem
        ' 
        LockLaserToolStripMenuItem.CheckOnClick = True
        LockLaserToolStripMenuItem.Name = "LockLaserToolStripMenuItem"
        LockLaserToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        LockLaserToolStripMenuItem.Text = "LockLaser"
        ' 
        ' BladeCircleToolStripMenuItem
        ' 
        BladeCircleToolStripMenuItem.CheckOnClick = True
        BladeCircleToolStripMenuItem.Name = "BladeCircleToolStripMenuItem"
        BladeCircleToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        BladeCircleToolStripMenuItem.Text = "BladeCircle"
        ' 
        ' SpeedUpToolStripMenuItem
        ' 
        SpeedUpToolStripMenuItem.CheckOnClick = True
        SpeedUpToolStripMenuItem.Name = "SpeedUpToolStripMenuItem"
        SpeedUpToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        SpeedUpToolStripMenuItem.Text = "SpeedUp"
        ' 
        ' MutekiModeToolStripMenuItem
        ' 
        MutekiModeToolStripMenuItem.CheckOnClick = True
        MutekiModeToolStripMenuItem.Name = "MutekiModeToolStripMenuItem"
        MutekiModeToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        MutekiModeToolStripMenuItem.Text = "MutekiMode"
        ' 
        ' MousePlayToolStripMenuItem
        ' 
        MousePlayToolStripMenuItem.CheckOnClick = True
        MousePlayToolStripMenuItem.Name = "MousePlayToolStripMenuItem"
        MousePlayToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        MousePlayToolStripMenuItem.Text = "MousePlay"
        ' 
        ' ShotToolStripMenuItem
        ' 
        ShotToolStripMenuItem.CheckOnClick = True
        ShotToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ShotNo1ToolStripMenuItem, ShotNo2ToolStripMenuItem, ShotNo3ToolStripMenuItem, ShotNo4ToolStripMenuItem, ShotNo5ToolStripMenuItem, ShotNo6ToolStripMenuItem, ShotNo7ToolStripMenuItem, ShotNo8ToolStripMenuItem, ShotNo9ToolStripMenuItem, ShotNo10ToolStripMenuItem, ShotNo11ToolStripMenuItem, ShotNo12ToolStripMenuItem})
        ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        ShotToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        ShotToolStripMenuItem.Text = "Shot"
        ' 
        ' ShotNo1ToolStripMenuItem
        ' 
        ShotNo1ToolStripMenuItem.CheckOnClick = True
        ShotNo1ToolStripMenuItem.Name = "ShotNo1ToolStripMenuItem"
        ShotNo1ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo1ToolStripMenuItem.Text = "Shot No 1"
        ' 
        ' ShotNo2ToolStripMenuItem
        ' 
        ShotNo2ToolStripMenuItem.CheckOnClick = True
        ShotNo2ToolStripMenuItem.Name = "ShotNo2ToolStripMenuItem"
        ShotNo2ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo2ToolStripMenuItem.Text = "Shot No 2"
        ' 
        ' ShotNo3ToolStripMenuItem
        ' 
        ShotNo3ToolStripMenuItem.CheckOnClick = True
        ShotNo3ToolStripMenuItem.Name = "ShotNo3ToolStripMenuItem"
        ShotNo3ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo3ToolStripMenuItem.Text = "Shot No 3"
        ' 
        ' ShotNo4ToolStripMenuItem
        ' 
        ShotNo4ToolStripMenuItem.CheckOnClick = True
        ShotNo4ToolStripMenuItem.Name = "ShotNo4ToolStripMenuItem"
        ShotNo4ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo4ToolStripMenuItem.Text = "Shot No 4"
        ' 
        ' ShotNo5ToolStripMenuItem
        ' 
        ShotNo5ToolStripMenuItem.CheckOnClick = True
        ShotNo5ToolStripMenuItem.Name = "ShotNo5ToolStripMenuItem"
        ShotNo5ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo5ToolStripMenuItem.Text = "Shot No 5"
        ' 
        ' ShotNo6ToolStripMenuItem
        ' 
        ShotNo6ToolStripMenuItem.CheckOnClick = True
        ShotNo6ToolStripMenuItem.Name = "ShotNo6ToolStripMenuItem"
        ShotNo6ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo6ToolStripMenuItem.Text = "Shot No 6"
        ' 
        ' ShotNo7ToolStripMenuItem
        ' 
        ShotNo7ToolStripMenuItem.CheckOnClick = True
        ShotNo7ToolStripMenuItem.Name = "ShotNo7ToolStripMenuItem"
        ShotNo7ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo7ToolStripMenuItem.Text = "Shot No 7"
        ' 
        ' ShotNo8ToolStripMenuItem
        ' 
        ShotNo8ToolStripMenuItem.CheckOnClick = True
        ShotNo8ToolStripMenuItem.Name = "ShotNo8ToolStripMenuItem"
        ShotNo8ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo8ToolStripMenuItem.Text = "Shot No 8"
        ' 
        ' ShotNo9ToolStripMenuItem
        ' 
        ShotNo9ToolStripMenuItem.CheckOnClick = True
        ShotNo9ToolStripMenuItem.Name = "ShotNo9ToolStripMenuItem"
        ShotNo9ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo9ToolStripMenuItem.Text = "Shot No 9"
        ' 
        ' ShotNo10ToolStripMenuItem
        ' 
        ShotNo10ToolStripMenuItem.CheckOnClick = True
        ShotNo10ToolStripMenuItem.Name = "ShotNo10ToolStripMenuItem"
        ShotNo10ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo10ToolStripMenuItem.Text = "Shot No 10"
        ' 
        ' ShotNo11ToolStripMenuItem
        ' 
        ShotNo11ToolStripMenuItem.CheckOnClick = True
        ShotNo11ToolStripMenuItem.Name = "ShotNo11ToolStripMenuItem"
        ShotNo11ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo11ToolStripMenuItem.Text = "Shot No 11"
        ' 
        ' ShotNo12ToolStripMenuItem
        ' 
        ShotNo12ToolStripMenuItem.CheckOnClick = True
        ShotNo12ToolStripMenuItem.Name = "ShotNo12ToolStripMenuItem"
        ShotNo12ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        ShotNo12ToolStripMenuItem.Text = "Shot No 12"
        ' 
        ' PlayerToolStripMenuItem
        ' 
        PlayerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {JikiSuu0ToolStripMenuItem, JikiSuu1ToolStripMenuItem, JikiSuu2ToolStripMenuItem, JikiSuu3ToolStripMenuItem, JikiSuu4ToolStripMenuItem, JikiSuu5ToolStripMenuItem, JikiSuu10ToolStripMenuItem, JikiSuu20ToolStripMenuItem, JikiSuu30ToolStripMenuItem, JikiSuu40ToolStripMenuItem, JikiSuu50ToolStripMenuItem, JikiSuu100ToolStripMenuItem, JikiSuu500ToolStripMenuItem, JikiSuu1000ToolStripMenuItem, JikiSuu5000ToolStripMenuItem, JIkiSuu10000ToolStripMenuItem, JikiSuu50000ToolStripMenuItem})
        PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        PlayerToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        PlayerToolStripMenuItem.Text = "Player"
        ' 
        ' JikiSuu0ToolStripMenuItem
        ' 
        JikiSuu0ToolStripMenuItem.CheckOnClick = True
        JikiSuu0ToolStripMenuItem.Name = "JikiSuu0ToolStripMenuItem"
        JikiSuu0ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu0ToolStripMenuItem.Text = "Jiki Suu 0"
        ' 
        ' JikiSuu1ToolStripMenuItem
        ' 
        JikiSuu1ToolStripMenuItem.CheckOnClick = True
        JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        JikiSuu1ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        ' 
        ' JikiSuu2ToolStripMenuItem
        ' 
        JikiSuu2ToolStripMenuItem.CheckOnClick = True
        JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        JikiSuu2ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        ' 
        ' JikiSuu3ToolStripMenuItem
        ' 
        JikiSuu3ToolStripMenuItem.CheckOnClick = True
        JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        JikiSuu3ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        ' 
        ' JikiSuu4ToolStripMenuItem
        ' 
        JikiSuu4ToolStripMenuItem.CheckOnClick = True
        JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        JikiSuu4ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        ' 
        ' JikiSuu5ToolStripMenuItem
        ' 
        JikiSuu5ToolStripMenuItem.CheckOnClick = True
        JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        JikiSuu5ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        ' 
        ' JikiSuu10ToolStripMenuItem
        ' 
        JikiSuu10ToolStripMenuItem.CheckOnClick = True
        JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        JikiSuu10ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        ' 
        ' JikiSuu20ToolStripMenuItem
        ' 
        JikiSuu20ToolStripMenuItem.CheckOnClick = True
        JikiSuu20ToolStripMenuItem.Name = "JikiSuu20ToolStripMenuItem"
        JikiSuu20ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu20ToolStripMenuItem.Text = "Jiki Suu 20"
        ' 
        ' JikiSuu30ToolStripMenuItem
        ' 
        JikiSuu30ToolStripMenuItem.CheckOnClick = True
        JikiSuu30ToolStripMenuItem.Name = "JikiSuu30ToolStripMenuItem"
        JikiSuu30ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu30ToolStripMenuItem.Text = "Jiki Suu 30"
        ' 
        ' JikiSuu40ToolStripMenuItem
        ' 
        JikiSuu40ToolStripMenuItem.CheckOnClick = True
        JikiSuu40ToolStripMenuItem.Name = "JikiSuu40ToolStripMenuItem"
        JikiSuu40ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu40ToolStripMenuItem.Text = "Jiki Suu 40"
        ' 
        ' JikiSuu50ToolStripMenuItem
        ' 
        JikiSuu50ToolStripMenuItem.CheckOnClick = True
        JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        JikiSuu50ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        ' 
        ' JikiSuu100ToolStripMenuItem
        ' 
        JikiSuu100ToolStripMenuItem.CheckOnClick = True
        JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        JikiSuu100ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        ' 
        ' JikiSuu500ToolStripMenuItem
        ' 
        JikiSuu500ToolStripMenuItem.CheckOnClick = True
        JikiSuu500ToolStripMenuItem.Name = "JikiSuu500ToolStripMenuItem"
        JikiSuu500ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu500ToolStripMenuItem.Text = "Jiki Suu 500"
        ' 
        ' JikiSuu1000ToolStripMenuItem
        ' 
        JikiSuu1000ToolStripMenuItem.CheckOnClick = True
        JikiSuu1000ToolStripMenuItem.Name = "JikiSuu1000ToolStripMenuItem"
        JikiSuu1000ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu1000ToolStripMenuItem.Text = "Jiki Suu 1000"
        ' 
        ' JikiSuu5000ToolStripMenuItem
        ' 
        JikiSuu5000ToolStripMenuItem.CheckOnClick = True
        JikiSuu5000ToolStripMenuItem.Name = "JikiSuu5000ToolStripMenuItem"
        JikiSuu5000ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu5000ToolStripMenuItem.Text = "Jiki Suu 5000"
        ' 
        ' JIkiSuu10000ToolStripMenuItem
        ' 
        JIkiSuu10000ToolStripMenuItem.CheckOnClick = True
        JIkiSuu10000ToolStripMenuItem.Name = "JIkiSuu10000ToolStripMenuItem"
        JIkiSuu10000ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JIkiSuu10000ToolStripMenuItem.Text = "JIki Suu 10000"
        ' 
        ' JikiSuu50000ToolStripMenuItem
        ' 
        JikiSuu50000ToolStripMenuItem.CheckOnClick = True
        JikiSuu50000ToolStripMenuItem.Name = "JikiSuu50000ToolStripMenuItem"
        JikiSuu50000ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        JikiSuu50000ToolStripMenuItem.Text = "Jiki Suu 50000"
        ' 
        ' AutoPlayToolStripMenuItem
        ' 
        AutoPlayToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {AutoPlayOffToolStripMenuItem, AutoPlayOn1ToolStripMenuItem, AutoPlayOn2ToolStripMenuItem, AutoPlayOn3ToolStripMenuItem})
        AutoPlayToolStripMenuItem.Name = "AutoPlayToolStripMenuItem"
        AutoPlayToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        AutoPlayToolStripMenuItem.Text = "Auto Play"
        ' 
        ' AutoPlayOffToolStripMenuItem
        ' 
        AutoPlayOffToolStripMenuItem.CheckOnClick = True
        AutoPlayOffToolStripMenuItem.Name = "AutoPlayOffToolStripMenuItem"
        AutoPlayOffToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        AutoPlayOffToolStripMenuItem.Text = "Auto Play Off"
        ' 
        ' AutoPlayOn1ToolStripMenuItem
        ' 
        AutoPlayOn1ToolStripMenuItem.CheckOnClick = True
        AutoPlayOn1ToolStripMenuItem.Name = "AutoPlayOn1ToolStripMenuItem"
        AutoPlayOn1ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        AutoPlayOn1ToolStripMenuItem.Text = "Auto Play On 1"
        ' 
        ' AutoPlayOn2ToolStripMenuItem
        ' 
        AutoPlayOn2ToolStripMenuItem.CheckOnClick = True
        AutoPlayOn2ToolStripMenuItem.Name = "AutoPlayOn2ToolStripMenuItem"
        AutoPlayOn2ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        AutoPlayOn2ToolStripMenuItem.Text = "Auto Play On 2"
        ' 
        ' AutoPlayOn3ToolStripMenuItem
        ' 
        AutoPlayOn3ToolStripMenuItem.CheckOnClick = True
        AutoPlayOn3ToolStripMenuItem.Name = "AutoPlayOn3ToolStripMenuItem"
        AutoPlayOn3ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        AutoPlayOn3ToolStripMenuItem.Text = "Auto Play On 3"
        ' 
        ' ScreenToolStripMenuItem
        ' 
        ScreenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {NormalToolStripMenuItem, YokoToolStripMenuItem, DualScreenToolStripMenuItem})
        ScreenToolStripMenuItem.Name = "ScreenToolStripMenuItem"
        ScreenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        ScreenToolStripMenuItem.Text = "Screen"
        ' 
        ' NormalToolStripMenuItem
        ' 
        NormalToolStripMenuItem.CheckOnClick = True
        NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        NormalToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        NormalToolStripMenuItem.Text = "Normal"
        ' 
        ' YokoToolStripMenuItem
        ' 
        YokoToolStripMenuItem.CheckOnClick = True
        YokoToolStripMenuItem.Name = "YokoToolStripMenuItem"
        YokoToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        YokoToolStripMenuItem.Text = "Yoko"
        ' 
        ' DualScreenToolStripMenuItem
        ' 
        DualScreenToolStripMenuItem.CheckOnClick = True
        DualScreenToolStripMenuItem.Name = "DualScreenToolStripMenuItem"
        DualScreenToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        DualScreenToolStripMenuItem.Text = "Dual Screen"
        ' 
        ' AboutToolStripMenuItem
        ' 
        AboutToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {VersionToolStripMenuItem})
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        AboutToolStripMenuItem.Text = "About"
        ' 
        ' VersionToolStripMenuItem
        ' 
        VersionToolStripMenuItem.Name = "VersionToolStripMenuItem"
        VersionToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        VersionToolStripMenuItem.Text = "Version"
        ' 
        ' PicGameOverCG_J01
        ' 
        PicGameOverCG_J01.Location = New System.Drawing.Point(524, 170)
        PicGameOverCG_J01.Name = "PicGameOverCG_J01"
        PicGameOverCG_J01.Size = New System.Drawing.Size(14, 14)
        PicGameOverCG_J01.SizeMode = PictureBoxSizeMode.StretchImage
        PicGameOverCG_J01.TabIndex = 199
        PicGameOverCG_J01.TabStop = False
        PicGameOverCG_J01.Visible = False
        ' 
        ' PicGameOverCG_J02
        ' 
        PicGameOverCG_J02.Location = New System.Drawing.Point(0, 190)
        PicGameOverCG_J02.Name = "PicGameOverCG_J02"
        PicGameOverCG_J02.Size = New System.Drawing.Size(15, 14)
        PicGameOverCG_J02.SizeMode = PictureBoxSizeMode.StretchImage
        PicGameOverCG_J02.TabIndex = 200
        PicGameOverCG_J02.TabStop = False
        PicGameOverCG_J02.Visible = False
        ' 
        ' PicGameOverCG_J03
        ' 
        PicGameOverCG_J03.Location = New System.Drawing.Point(21, 190)
        PicGameOverCG_J03.Name = "PicGameOverCG_J03"
        PicGameOverCG_J03.Size = New System.Drawing.Size(15, 14)
        PicGameOverCG_J03.SizeMode = PictureBoxSizeMode.StretchImage
        PicGameOverCG_J03.TabIndex = 201
        PicGameOverCG_J03.TabStop = False
        PicGameOverCG_J03.Visible = False
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 12F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(550, 701)
        Controls.Add(PicGage_En_2_0_05)
        Controls.Add(PicGameOverCG_J03)
        Controls.Add(PicGameOverCG_J02)
        Controls.Add(PicGage_En_2_0_04)
        Controls.Add(PicGameOverCG_J01)
        Controls.Add(PicGage_En_2_0_03)
        Controls.Add(PicGage_En_2_0_02)
        Controls.Add(PicGage_En_2_0_01)
        Controls.Add(PicGage_En_1_0_05)
        Controls.Add(PicGage_En_1_0_04)
        Controls.Add(PicGage_En_1_0_03)
        Controls.Add(PicGage_En_1_0_02)
        Controls.Add(PicGage_En_1_0_01)
        Controls.Add(PicGage_En_0_0_05)
        Controls.Add(PicGage_En_0_0_04)
        Controls.Add(PicGage_En_0_0_03)
        Controls.Add(PicGage_En_0_0_02)
        Controls.Add(PicGage_En_0_0_01)
        Controls.Add(PicGage_En_0_0_00)
        Controls.Add(PicBack0_0_0_FrObj4_0_1)
        Controls.Add(PicTeki3_0_1_Ht1_0_1)
        Controls.Add(PicTeki3_0_1_Hu1_0_1)
        Controls.Add(PicTeki3_0_1_Hd1_0_1)
        Controls.Add(PicTeki1_0_1_Ht1_0_2)
        Controls.Add(PicTeki2_0_1_Ht1_0_1)
        Controls.Add(PicTeki2_0_1_Hu1_0_1)
        Controls.Add(PicTeki2_0_1_Hd1_0_1)
        Controls.Add(PicTeki1_0_1_Ht1_0_1)
        Controls.Add(PicTeki1_0_1_Hu1_0_1)
        Controls.Add(PicTeki1_0_1_Hd1_0_1)
        Controls.Add(PicTitle00)
        Controls.Add(PicEndCg_13)
        Controls.Add(PicEndCg_12)
        Controls.Add(PicEndCg_11)
        Controls.Add(PicEndCg_10)
        Controls.Add(PicEndCg_09)
        Controls.Add(PicEndCg_08)
        Controls.Add(PicEndCg_07)
        Controls.Add(PicEndCg_06)
        Controls.Add(PicEndCg_05)
        Controls.Add(PicEndCg_04)
        Controls.Add(PicEndCg_03)
        Controls.Add(PicEndCg_02)
        Controls.Add(PicEndCg_01)
        Controls.Add(PicJbk1_3_0_Bkf1_1_0)
        Controls.Add(PicJbk1_3_0)
        Controls.Add(PicJbk_Laser0_0_1_Ptn0_0_2)
        Controls.Add(PicJbk1_2_0_Bkf1_1_0)
        Controls.Add(PicJbk1_2_0)
        Controls.Add(PicJbk_Laser0_0_1_Ptn0_0_1)
        Controls.Add(PicJiki1_3_S_Bf1_1_Bkf1_1)
        Controls.Add(PicJiki1_2_S_Bf1_1_Bkf1_1)
        Controls.Add(PicJiki1_1_S_Bf1_1_Bkf1_1)
        Controls.Add(PicJiki1_3_S_Bf1_1)
        Controls.Add(PicJiki1_2_S_Bf1_1)
        Controls.Add(PicJiki1_1_S_Bf1_1)
        Controls.Add(PicMyshot1y_R1_1_e1_1)
        Controls.Add(PicJbk1_1_0_Bkf1_1_0)
        Controls.Add(PicJbk1_1_0)
        Controls.Add(PicBf3_0_1_Ptn0_0_1_tj)
        Controls.Add(PicBf6_0_1_Ptn0_0_1_tj)
        Controls.Add(PicBf2_0_1_Ptn0_0_1_tj)
        Controls.Add(PicBf9_0_1_Ptn0_0_1_tj)
        Controls.Add(PicBf8_0_1_Ptn0_0_1_tj)
        Controls.Add(PicBf7_0_1_Ptn0_0_1_tj)
        Controls.Add(PicBf5_0_1_Ptn0_0_1_tj)
        Controls.Add(PicBf4_0_1_Ptn0_0_1_tj)
        Controls.Add(PicB_Laser0_0_1_Fs0_0_1)
        Controls.Add(PicMyshot1ygr_s)
        Controls.Add(PicGoodLuck1_1)
        Controls.Add(PicStartText1_1)
        Controls.Add(PicStartText1_0)
        Controls.Add(PicJiki1_3_L_Kou1_1_1)
        Controls.Add(PicJiki1_2_L_Kou1_1_1)
        Controls.Add(PicJiki1_1_L_Kou1_1_1)
        Controls.Add(PicRaystar1_hn1)
        Controls.Add(PicRaystar1)
        Controls.Add(PicBack0_0_0_f0_0_0)
        Controls.Add(PicBf10_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf9_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf8_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf7_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf6_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf5_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf4_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf3_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf2_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBf1_0_1_Ptn0_0_1_Bkf0_0_1)
        Controls.Add(PicBack0_0_0_Txt0_0_0)
        Controls.Add(PicPanel0_0_0_FrObj0_0_1)
        Controls.Add(PicEnd1_1)
        Controls.Add(PicLayerImage1_1)
        Controls.Add(PicCd_Im_0_4)
        Controls.Add(PicCd_Im_0_3)
        Controls.Add(PicKirokuHyou1_1)
        Controls.Add(PicKiroku1_1)
        Controls.Add(PicRanking1_1)
        Controls.Add(PicScore1_1)
        Controls.Add(PicOverAll1_1)
        Controls.Add(PicStaff1_1)
        Controls.Add(PicFinalWarning1_1)
        Controls.Add(PicNextEnd1_1)
        Controls.Add(PicClearAll1_1)
        Controls.Add(PicNext1_1)
        Controls.Add(PicClear1_1)
        Controls.Add(PicWarning1_1)
        Controls.Add(PicStart1_1)
        Controls.Add(PicStageNo1_1)
        Controls.Add(PicB_Laser0_0_1_Ptn0_0_1_D80_0_1)
        Controls.Add(PicB_Laser0_0_1_Ptn0_0_1_D60_0_1)
        Controls.Add(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1)
        Controls.Add(PicB_Laser0_0_1_Ptn0_0_1_D25_0_1)
        Controls.Add(PicLockPn3_1)
        Controls.Add(PicLockPn2_1)
        Controls.Add(PicLockPn1_1)
        Controls.Add(PicMyshot1ygmb)
        Controls.Add(PicLockMk1_3)
        Controls.Add(PicLockMk1_2)
        Controls.Add(PicLockMk1_1)
        Controls.Add(PicJ_L_1_3)
        Controls.Add(PicJ_L_1_2)
        Controls.Add(PicJ_L_1_1)
        Controls.Add(PicJiki1_3_Kou1_1_1)
        Controls.Add(PicJiki1_2_Kou1_1_1)
        Controls.Add(PicJiki1_1_Kou1_1_1)
        Controls.Add(PicItem1_1)
        Controls.Add(PicItem1_0)
        Controls.Add(PicTeki1_0_9)
        Controls.Add(PicTeki1_0_8)
        Controls.Add(PicTeki1_0_7)
        Controls.Add(PicTeki1_0_6)
        Controls.Add(PicB_Back_F_Laser0_0_1_Ptn0_0_1)
        Controls.Add(PicTitle06)
        Controls.Add(PicTitle05)
        Controls.Add(PicTitle04)
        Controls.Add(PicTitle03)
        Controls.Add(PicTeki1_0_5)
        Controls.Add(PicTeki1_0_4)
        Controls.Add(PicTitle02)
        Controls.Add(PicTitle01)
        Controls.Add(PicS_V_h_0_0_6)
        Controls.Add(PicS_V_h_0_0_5)
        Controls.Add(PicS_V_h_0_0_4)
        Controls.Add(PicS_V_h_0_0_3)
        Controls.Add(PicS_V_h_0_0_2)
        Controls.Add(PicS_V_h_0_0_1)
        Controls.Add(PicB_Laser0_0_1_Ptn0_0_1)
        Controls.Add(PicBf10_0_1_Ptn0_0_1)
        Controls.Add(PicBf9_0_1_Ptn0_0_1)
        Controls.Add(PicBf8_0_1_Ptn0_0_1)
        Controls.Add(PicBf7_0_1_Ptn0_0_1)
        Controls.Add(PicBack_0_0_0_Obj0_0_9_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_9)
        Controls.Add(PicBack_0_0_0_Obj0_0_10_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_10)
        Controls.Add(PicBf6_0_1_Ptn0_0_1)
        Controls.Add(PicBack_0_0_0_Obj0_0_8_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_8)
        Controls.Add(PicBf5_0_1_Ptn0_0_1)
        Controls.Add(PicBack_0_0_0_Obj0_0_7_bs0)
        Controls.Add(picBack_0_0_0_Obj0_0_7)
        Controls.Add(PicBf4_0_1_Ptn0_0_1)
        Controls.Add(PicBack_0_0_0_Obj0_0_6_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_6)
        Controls.Add(PicBack_0_0_0_Obj0_0_5_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_5)
        Controls.Add(PicBf3_0_1_Ptn0_0_1)
        Controls.Add(PicBack_0_0_0_Obj0_0_4_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_4)
        Controls.Add(PicBack_0_0_0_Obj0_0_3_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_3)
        Controls.Add(PicBf2_0_1_Ptn0_0_1)
        Controls.Add(PicBf1_0_1_Ptn0_0_1)
        Controls.Add(PicBack_0_0_0_Obj0_0_2)
        Controls.Add(PicBack_0_0_0_Obj0_0_2_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_1_bs0)
        Controls.Add(PicBack_0_0_0_Obj0_0_1)
        Controls.Add(PicTeki1_0_3)
        Controls.Add(PicTeki1_0_2)
        Controls.Add(PicTeki1_0_1)
        Controls.Add(PicZbak5bb)
        Controls.Add(PicZbak5b)
        Controls.Add(PicMyshot1y_R1_1)
        Controls.Add(PicBack0_0_0_FrObj0_0_3)
        Controls.Add(picBack0_0_0_FrObj0_0_2)
        Controls.Add(PicBack0_0_0_FrObj3_0_1)
        Controls.Add(PicBack0_0_0_FrObj0_0_1)
        Controls.Add(PicBack0_0_0_FrObj1_0_1)
        Controls.Add(PicMyshot1ygy)
        Controls.Add(PicMyshot1ygb)
        Controls.Add(PicMyshot1yg)
        Controls.Add(PicJiki1_3)
        Controls.Add(PicJiki1_2)
        Controls.Add(PicJiki1_1)
        Controls.Add(PicBack2_0_0)
        Controls.Add(PicBack1_0_0)
        Controls.Add(PicBack0_0_0)
        Controls.Add(PicJikiSelect01_03)
        Controls.Add(PicJikiSelect01_02)
        Controls.Add(PicJikiSelect01_01)
        Controls.Add(PicOnScreen2)
        Controls.Add(PicOnScreen1)
        KeyPreview = True
        MaximizeBox = False
        Name = "Form1"
        StartPosition = FormStartPosition.CenterScreen
        Text = "FLIGHT UNIT SF RETRO SHOOTING GAME APPLY VB2022 RAYHAWK GAME WORLD"
        CType(PicOnScreen1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicOnScreen2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect01_01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect01_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect01_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack1_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1yg, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygb, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0_FrObj1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0_FrObj0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0_FrObj3_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(picBack0_0_0_FrObj0_0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0_FrObj0_0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1y_R1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5bb, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_1_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_2_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf1_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf2_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_3_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_4_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf3_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_5_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_6_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf4_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(picBack_0_0_0_Obj0_0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_7_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf5_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_8, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_8_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf6_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_10, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_10_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_9, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack_0_0_0_Obj0_0_9_bs0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf7_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf8_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf9_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf10_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicS_V_h_0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicS_V_h_0_0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicS_V_h_0_0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicS_V_h_0_0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicS_V_h_0_0_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicS_V_h_0_0_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle06, ComponentModel.ISupportInitialize).EndInit()
        CType(PicB_Back_F_Laser0_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_8, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_9, ComponentModel.ISupportInitialize).EndInit()
        CType(PicItem1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicItem1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_1_Kou1_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_2_Kou1_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_3_Kou1_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJ_L_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJ_L_1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJ_L_1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockMk1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockMk1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockMk1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygmb, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockPn1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockPn2_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockPn3_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D25_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D40_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D60_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicB_Laser0_0_1_Ptn0_0_1_D80_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicStageNo1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicStart1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicWarning1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicClear1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicNext1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicClearAll1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicNextEnd1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFinalWarning1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicStaff1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicOverAll1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicScore1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicRanking1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicKiroku1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicKirokuHyou1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCd_Im_0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicCd_Im_0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLayerImage1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEnd1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicPanel0_0_0_FrObj0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0_Txt0_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf1_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf2_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf3_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf4_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf5_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf6_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf7_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf8_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf9_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf10_0_1_Ptn0_0_1_Bkf0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0_f0_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicRaystar1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicRaystar1_hn1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_1_L_Kou1_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_2_L_Kou1_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_3_L_Kou1_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicStartText1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicStartText1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGoodLuck1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygr_s, ComponentModel.ISupportInitialize).EndInit()
        CType(PicB_Laser0_0_1_Fs0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf4_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf5_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf7_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf8_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf9_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf2_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf6_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBf3_0_1_Ptn0_0_1_tj, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk1_1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk1_1_0_Bkf1_1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1y_R1_1_e1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_1_S_Bf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_2_S_Bf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_3_S_Bf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_1_S_Bf1_1_Bkf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_2_S_Bf1_1_Bkf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_3_S_Bf1_1_Bkf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk_Laser0_0_1_Ptn0_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk1_2_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk1_2_0_Bkf1_1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk_Laser0_0_1_Ptn0_0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk1_3_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbk1_3_0_Bkf1_1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_06, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_07, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_08, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_09, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_10, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_11, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_12, ComponentModel.ISupportInitialize).EndInit()
        CType(PicEndCg_13, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_1_Hd1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_1_Hu1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_1_Ht1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki2_0_1_Hd1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki2_0_1_Hu1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki2_0_1_Ht1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_1_Ht1_0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki3_0_1_Hd1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki3_0_1_Hu1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki3_0_1_Ht1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0_FrObj4_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_0_0_00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_0_0_01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_0_0_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_0_0_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_0_0_04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_0_0_05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_1_0_01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_1_0_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_1_0_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_1_0_04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_1_0_05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_2_0_01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_2_0_02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_2_0_03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_2_0_04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGage_En_2_0_05, ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        CType(PicGameOverCG_J01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGameOverCG_J02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGameOverCG_J03, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

End Class
