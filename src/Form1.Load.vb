' Sets up the game window when it loads and changes its wallpaper later on. On Load the form is
' sized, centred and shown, PicOnScreen1 is placed, and a long list of picture boxes each get an
' image read from a file under the images folder. After that the right-click menu and its option
' ticks are set, InitJiki1_1 and InitData1_1 run, Timer1 is enabled and looping background music
' starts, in that order. Kabegami_Change reads the shared field m_Back_No to pick one of the
' Kabegami01 wallpapers and disposes the image it replaces. InitAutoPlay_Jiki1_1 puts six
' AutoPlay_Jiki1_1 fields back to zero.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every step here runs in sequence on the UI thread. If any Image.FromFile call throws, for
    ''' example with FileNotFoundException when a file is missing, the rest of the handler is
    ''' skipped, so the menu ticks, the two Init calls, Timer1 and the music are never reached.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form size is in pixels and includes the border and title bar, so the client area left
        ' for the picture boxes is somewhat smaller than 566 by 740.
        Me.Size = New Size(566, 740)
        Me.StartPosition = FormStartPosition.CenterScreen
        ' Show makes the form visible now, before the many image loads below have run, instead of
        ' only after this handler returns.
        Me.Show()

        ' PicOnScreen1 sits at the form's top-left corner; its size comes from Screen_Width and Screen_Height.
        PicOnScreen1.Left = 0
        PicOnScreen1.Top = 0
        ' Screen_Width and Screen_Height are read only once, here, so they must already hold their
        ' values when Load runs; changing them later does not resize PicOnScreen1.
        PicOnScreen1.Size = New Size(Screen_Width, Screen_Height)
        ' Black fills any part of the form that the background image does not cover.
        Me.BackColor = Color.Black

        ' This is the same wallpaper that Kabegami_Change picks for m_Back_No 0 or 1, and it
        ' becomes the oldBack that Kabegami_Change disposes on its first swap.
        Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_01.jpg")

        ' All paths are relative, so they resolve against the current working directory, not the
        ' folder of the executable. GDI+ keeps each file open for as long as its loaded Image
        ' lives.
        PicTitle00.Image = System.Drawing.Image.FromFile("images/Op00.png")
        PicTitle01.Image = System.Drawing.Image.FromFile("images/Op01.png")
        PicTitle02.Image = System.Drawing.Image.FromFile("images/Op02.png")
        PicTitle03.Image = System.Drawing.Image.FromFile("images/Op03.png")
        PicTitle04.Image = System.Drawing.Image.FromFile("images/Op04.png")
        PicTitle05.Image = System.Drawing.Image.FromFile("images/Op05.png")
        PicTitle06.Image = System.Drawing.Image.FromFile("images/Op06.png")

        PicStartText1_0.Image = System.Drawing.Image.FromFile("images/StartText1_0.png")
        PicStartText1_1.Image = System.Drawing.Image.FromFile("images/StartText1_1.png")

        PicJikiSelect01_01.Image = System.Drawing.Image.FromFile("images/JikiSelect01_01.png")
        PicJikiSelect01_02.Image = System.Drawing.Image.FromFile("images/JikiSelect01_02.png")
        PicJikiSelect01_03.Image = System.Drawing.Image.FromFile("images/JikiSelect01_03.png")

        PicBack0_0_0.Image = System.Drawing.Image.FromFile("images/Back0_0_0.png")
        PicBack1_0_0.Image = System.Drawing.Image.FromFile("images/Back1_0_0.png")
        PicBack2_0_0.Image = System.Drawing.Image.FromFile("images/Back2_0_0.png")
        PicBack0_0_0_f0_0_0.Image = System.Drawing.Image.FromFile("images/Back0_0_0_f0_0_0.png")

        PicBack0_0_0_FrObj0_0_1.Image = System.Drawing.Image.FromFile("images/Back0_0_0_FrObj0_0_1.png")
        ' The lower-case "pic" in this name and at picBack_0_0_0_Obj0_0_7 is fine, because Visual
        ' Basic identifiers are case-insensitive.
        picBack0_0_0_FrObj0_0_2.Image = System.Drawing.Image.FromFile("images/Back0_0_0_FrObj0_0_2.png")
        PicBack0_0_0_FrObj0_0_3.Image = System.Drawing.Image.FromFile("images/Back0_0_0_FrObj0_0_3.png")
        PicBack0_0_0_FrObj1_0_1.Image = System.Drawing.Image.FromFile("images/Back0_0_0_FrObj1_0_1.png")
        PicBack0_0_0_FrObj3_0_1.Image = System.Drawing.Image.FromFile("images/Back0_0_0_FrObj3_0_1.png")
        PicBack0_0_0_FrObj4_0_1.Image = System.Drawing.Image.FromFile("images/Back0_0_0_FrObj4_0_1.png")

        ' From here on, control names and file names often differ: PicJbk1_1_0 takes
        ' Jiki1_1_Bf1_1_Ptn1_1.png. Check the file string, not the control name, when swapping an
        ' asset.
        PicJbk1_1_0.Image = System.Drawing.Image.FromFile("images/Jiki1_1_Bf1_1_Ptn1_1.png")
        PicJbk1_1_0_Bkf1_1_0.Image = System.Drawing.Image.FromFile("images/Jiki1_1_Bf1_1_Bkf1_1.png")
        PicJbk_Laser0_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Jbk_Laser0_0_1_Ptn0_0_1.png")
        PicJbk_Laser0_0_1_Ptn0_0_2.Image = System.Drawing.Image.FromFile("images/Jbk_Laser0_0_1_Ptn0_0_2.png")
        PicJbk1_2_0.Image = System.Drawing.Image.FromFile("images/Jiki1_2_Bf1_1_Ptn1_1.png")
        PicJbk1_2_0_Bkf1_1_0.Image = System.Drawing.Image.FromFile("images/Jiki1_2_Bf1_1_Bkf1_1.png")
        PicJbk1_3_0.Image = System.Drawing.Image.FromFile("images/Jiki1_3_Bf1_1_Ptn1_1.png")
        PicJbk1_3_0_Bkf1_1_0.Image = System.Drawing.Image.FromFile("images/Jiki1_3_Bf1_1_Bkf1_1.png")

        PicJiki1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_1_t1_1.png")
        PicJiki1_2.Image = System.Drawing.Image.FromFile("images/Jiki1_2_t1_1.png")
        PicJiki1_3.Image = System.Drawing.Image.FromFile("images/Jiki1_3_t1_1.png")

        PicJiki1_1_S_Bf1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_1_S_Bf1_1.png")
        PicJiki1_2_S_Bf1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_2_S_Bf1_1.png")
        PicJiki1_3_S_Bf1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_3_S_Bf1_1.png")

        PicJiki1_1_S_Bf1_1_Bkf1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_1_S_Bf1_1_Bkf1_1.png")
        PicJiki1_2_S_Bf1_1_Bkf1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_2_S_Bf1_1_Bkf1_1.png")
        PicJiki1_3_S_Bf1_1_Bkf1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_3_S_Bf1_1_Bkf1_1.png")

        PicMyshot1yg.Image = System.Drawing.Image.FromFile("images/Myshot1yg.png")
        PicMyshot1ygb.Image = System.Drawing.Image.FromFile("images/Myshot1ygb.png")
        PicMyshot1ygy.Image = System.Drawing.Image.FromFile("images/Myshot1ygy.png")
        PicMyshot1ygmb.Image = System.Drawing.Image.FromFile("images/Myshot1ygmb.png")
        PicMyshot1ygr_s.Image = System.Drawing.Image.FromFile("images/Myshot1ygr_s.png")

        PicMyshot1y_R1_1.Image = System.Drawing.Image.FromFile("images/Myshot1y_R1_1.png")
        PicMyshot1y_R1_1_e1_1.Image = System.Drawing.Image.FromFile("images/Myshot1y_R1_1_e1_1.png")

        ' The middle number of the control name becomes the first number in the file name, so
        ' PicJiki1_2_Kou1_1_1 loads Jiki2_Kou1_1_1.png.
        PicJiki1_1_Kou1_1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_Kou1_1_1.png")
        PicJiki1_2_Kou1_1_1.Image = System.Drawing.Image.FromFile("images/Jiki2_Kou1_1_1.png")
        PicJiki1_3_Kou1_1_1.Image = System.Drawing.Image.FromFile("images/Jiki3_Kou1_1_1.png")

        ' The control names say L while the files say L2, so PicJiki1_1_L_Kou1_1_1 reads
        ' Jiki1_L2_Kou1_1_1.png.
        PicJiki1_1_L_Kou1_1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_L2_Kou1_1_1.png")
        PicJiki1_2_L_Kou1_1_1.Image = System.Drawing.Image.FromFile("images/Jiki2_L2_Kou1_1_1.png")
        PicJiki1_3_L_Kou1_1_1.Image = System.Drawing.Image.FromFile("images/Jiki3_L2_Kou1_1_1.png")

        PicJ_L_1_1.Image = System.Drawing.Image.FromFile("images/J_L_1_1.png")
        PicJ_L_1_2.Image = System.Drawing.Image.FromFile("images/J_L_1_2.png")
        PicJ_L_1_3.Image = System.Drawing.Image.FromFile("images/J_L_1_3.png")

        ' All three PicLockMk controls read Jiki1 files and differ only in the last digit, Lc1_1
        ' to Lc1_3.
        PicLockMk1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_Lc1_1.png")
        PicLockMk1_2.Image = System.Drawing.Image.FromFile("images/Jiki1_Lc1_2.png")
        PicLockMk1_3.Image = System.Drawing.Image.FromFile("images/Jiki1_Lc1_3.png")

        ' Here the first digit after PicLockPn picks the Jiki file, so PicLockPn3_1 loads
        ' Jiki3_Lcp1_1.png.
        PicLockPn1_1.Image = System.Drawing.Image.FromFile("images/Jiki1_Lcp1_1.png")
        PicLockPn2_1.Image = System.Drawing.Image.FromFile("images/Jiki2_Lcp1_1.png")
        PicLockPn3_1.Image = System.Drawing.Image.FromFile("images/Jiki3_Lcp1_1.png")

        PicZbak5b.Image = System.Drawing.Image.FromFile("images/Zbak5b.png")
        PicZbak5bb.Image = System.Drawing.Image.FromFile("images/Zbak5bb.png")

        ' The last digit of each PicTeki1_0_n control becomes the Zak number in its file, so
        ' PicTeki1_0_7 loads Zak7_0_1.png.
        PicTeki1_0_1.Image = System.Drawing.Image.FromFile("images/Zak1_0_1.png")
        PicTeki1_0_2.Image = System.Drawing.Image.FromFile("images/Zak2_0_1.png")
        PicTeki1_0_3.Image = System.Drawing.Image.FromFile("images/Zak3_0_1.png")
        PicTeki1_0_4.Image = System.Drawing.Image.FromFile("images/Zak4_0_1.png")
        PicTeki1_0_5.Image = System.Drawing.Image.FromFile("images/Zak5_0_1.png")
        PicTeki1_0_6.Image = System.Drawing.Image.FromFile("images/Zak6_0_1.png")
        PicTeki1_0_7.Image = System.Drawing.Image.FromFile("images/Zak7_0_1.png")
        PicTeki1_0_8.Image = System.Drawing.Image.FromFile("images/Zak8_0_1.png")
        PicTeki1_0_9.Image = System.Drawing.Image.FromFile("images/Zak9_0_1.png")

        ' The first group has four images including Ht1_0_2. The groups for 2 and 3 below have
        ' only three, with no Ht1_0_2.
        PicTeki1_0_1_Hd1_0_1.Image = System.Drawing.Image.FromFile("images/Zak1_0_1_Hd1_0_1.png")
        PicTeki1_0_1_Hu1_0_1.Image = System.Drawing.Image.FromFile("images/Zak1_0_1_Hu1_0_1.png")
        PicTeki1_0_1_Ht1_0_1.Image = System.Drawing.Image.FromFile("images/Zak1_0_1_Ht1_0_1.png")
        PicTeki1_0_1_Ht1_0_2.Image = System.Drawing.Image.FromFile("images/Zak1_0_1_Ht1_0_2.png")

        PicTeki2_0_1_Hd1_0_1.Image = System.Drawing.Image.FromFile("images/Zak2_0_1_Hd1_0_1.png")
        PicTeki2_0_1_Hu1_0_1.Image = System.Drawing.Image.FromFile("images/Zak2_0_1_Hu1_0_1.png")
        PicTeki2_0_1_Ht1_0_1.Image = System.Drawing.Image.FromFile("images/Zak2_0_1_Ht1_0_1.png")

        PicTeki3_0_1_Hd1_0_1.Image = System.Drawing.Image.FromFile("images/Zak3_0_1_Hd1_0_1.png")
        PicTeki3_0_1_Hu1_0_1.Image = System.Drawing.Image.FromFile("images/Zak3_0_1_Hu1_0_1.png")
        PicTeki3_0_1_Ht1_0_1.Image = System.Drawing.Image.FromFile("images/Zak3_0_1_Ht1_0_1.png")

        ' Ten pairs, 1 to 10, each base image followed by its _bs0 companion; control and file
        ' names match apart from the Pic prefix.
        PicBack_0_0_0_Obj0_0_1.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_1.png")
        PicBack_0_0_0_Obj0_0_1_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_1_bs0.png")
        PicBack_0_0_0_Obj0_0_2.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_2.png")
        PicBack_0_0_0_Obj0_0_2_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_2_bs0.png")
        PicBack_0_0_0_Obj0_0_3.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_3.png")
        PicBack_0_0_0_Obj0_0_3_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_3_bs0.png")
        PicBack_0_0_0_Obj0_0_4.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_4.png")
        PicBack_0_0_0_Obj0_0_4_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_4_bs0.png")
        PicBack_0_0_0_Obj0_0_5.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_5.png")
        PicBack_0_0_0_Obj0_0_5_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_5_bs0.png")
        PicBack_0_0_0_Obj0_0_6.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_6.png")
        PicBack_0_0_0_Obj0_0_6_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_6_bs0.png")
        picBack_0_0_0_Obj0_0_7.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_7.png")
        PicBack_0_0_0_Obj0_0_7_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_7_bs0.png")
        PicBack_0_0_0_Obj0_0_8.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_8.png")
        PicBack_0_0_0_Obj0_0_8_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_8_bs0.png")
        PicBack_0_0_0_Obj0_0_9.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_9.png")
        PicBack_0_0_0_Obj0_0_9_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_9_bs0.png")
        PicBack_0_0_0_Obj0_0_10.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_10.png")
        PicBack_0_0_0_Obj0_0_10_bs0.Image = System.Drawing.Image.FromFile("images/Back_0_0_0_Obj0_0_10_bs0.png")

        ' Bf images run from 1 to 10 here and in the Bkf group below.
        PicBf1_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf1_0_1_Ptn0_0_1.png")
        PicBf2_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf2_0_1_Ptn0_0_1.png")
        PicBf3_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf3_0_1_Ptn0_0_1.png")
        PicBf4_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf4_0_1_Ptn0_0_1.png")
        PicBf5_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf5_0_1_Ptn0_0_1.png")
        PicBf6_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf6_0_1_Ptn0_0_1.png")
        PicBf7_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf7_0_1_Ptn0_0_1.png")
        PicBf8_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf8_0_1_Ptn0_0_1.png")
        PicBf9_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf9_0_1_Ptn0_0_1.png")
        PicBf10_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/Bf10_0_1_Ptn0_0_1.png")

        ' The _tj set covers only Bf2 to Bf9; there is no _tj image for Bf1 or Bf10.
        PicBf2_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf2_0_1_Ptn0_0_1_tj.png")
        PicBf3_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf3_0_1_Ptn0_0_1_tj.png")
        PicBf4_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf4_0_1_Ptn0_0_1_tj.png")
        PicBf5_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf5_0_1_Ptn0_0_1_tj.png")
        PicBf6_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf6_0_1_Ptn0_0_1_tj.png")
        PicBf7_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf7_0_1_Ptn0_0_1_tj.png")
        PicBf8_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf8_0_1_Ptn0_0_1_tj.png")
        PicBf9_0_1_Ptn0_0_1_tj.Image = System.Drawing.Image.FromFile("images/Bf9_0_1_Ptn0_0_1_tj.png")

        PicBf1_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf1_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf2_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf2_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf3_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf3_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf4_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf4_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf5_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf5_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf6_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf6_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf7_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf7_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf8_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf8_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf9_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf9_0_1_Ptn0_0_1_Bkf0_0_1.png")
        PicBf10_0_1_Ptn0_0_1_Bkf0_0_1.Image = System.Drawing.Image.FromFile("images/Bf10_0_1_Ptn0_0_1_Bkf0_0_1.png")


        ' One Fs image, one base Ptn image and four Ptn variants tagged D25, D40, D60 and D80.
        PicB_Laser0_0_1_Fs0_0_1.Image = System.Drawing.Image.FromFile("images/B_Laser0_0_1_Fs0_0_1.png")
        PicB_Laser0_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/B_Laser0_0_1_Ptn0_0_1.png")
        PicB_Laser0_0_1_Ptn0_0_1_D25_0_1.Image = System.Drawing.Image.FromFile("images/B_Laser0_0_1_Ptn0_0_1_D25_0_1.png")
        PicB_Laser0_0_1_Ptn0_0_1_D40_0_1.Image = System.Drawing.Image.FromFile("images/B_Laser0_0_1_Ptn0_0_1_D40_0_1.png")
        PicB_Laser0_0_1_Ptn0_0_1_D60_0_1.Image = System.Drawing.Image.FromFile("images/B_Laser0_0_1_Ptn0_0_1_D60_0_1.png")
        PicB_Laser0_0_1_Ptn0_0_1_D80_0_1.Image = System.Drawing.Image.FromFile("images/B_Laser0_0_1_Ptn0_0_1_D80_0_1.png")

        ' The file name drops the _Ptn0_0_1 part that the control name carries.
        PicB_Back_F_Laser0_0_1_Ptn0_0_1.Image = System.Drawing.Image.FromFile("images/B_Back_F_Laser0_0_1.png")

        PicS_V_h_0_0_1.Image = System.Drawing.Image.FromFile("images/S_V_h_0_0_1.png")
        PicS_V_h_0_0_2.Image = System.Drawing.Image.FromFile("images/S_V_h_0_0_2.png")
        PicS_V_h_0_0_3.Image = System.Drawing.Image.FromFile("images/S_V_h_0_0_3.png")
        PicS_V_h_0_0_4.Image = System.Drawing.Image.FromFile("images/S_V_h_0_0_4.png")
        PicS_V_h_0_0_5.Image = System.Drawing.Image.FromFile("images/S_V_h_0_0_5.png")
        PicS_V_h_0_0_6.Image = System.Drawing.Image.FromFile("images/S_V_h_0_0_6.png")

        PicItem1_0.Image = System.Drawing.Image.FromFile("images/Item1_0.png")
        PicItem1_1.Image = System.Drawing.Image.FromFile("images/Item1_1.png")

        ' Text images follow the pattern Text_<word>_0_0_1, except that Kiroku_Hyou keeps an
        ' underscore the control name lacks.
        PicStart1_1.Image = System.Drawing.Image.FromFile("images/Text_Start_0_0_1.png")
        PicStageNo1_1.Image = System.Drawing.Image.FromFile("images/Text_StageNo_0_0_1.png")
        PicWarning1_1.Image = System.Drawing.Image.FromFile("images/Text_Warning_0_0_1.png")
        PicClear1_1.Image = System.Drawing.Image.FromFile("images/Text_Clear_0_0_1.png")
        PicNext1_1.Image = System.Drawing.Image.FromFile("images/Text_Next_0_0_1.png")
        PicFinalWarning1_1.Image = System.Drawing.Image.FromFile("images/Text_FinalWarning_0_0_1.png")
        PicClearAll1_1.Image = System.Drawing.Image.FromFile("images/Text_ClearAll_0_0_1.png")
        PicNextEnd1_1.Image = System.Drawing.Image.FromFile("images/Text_NextEnd_0_0_1.png")

        PicStaff1_1.Image = System.Drawing.Image.FromFile("images/Text_Staff_0_0_1.png")
        PicOverAll1_1.Image = System.Drawing.Image.FromFile("images/Text_OverAll_0_0_1.png")
        PicEnd1_1.Image = System.Drawing.Image.FromFile("images/Text_End_0_0_1.png")

        PicScore1_1.Image = System.Drawing.Image.FromFile("images/Text_Score_0_0_1.png")
        PicRanking1_1.Image = System.Drawing.Image.FromFile("images/Text_Ranking_0_0_1.png")
        PicKiroku1_1.Image = System.Drawing.Image.FromFile("images/Text_Kiroku_0_0_1.png")
        PicKirokuHyou1_1.Image = System.Drawing.Image.FromFile("images/Text_Kiroku_Hyou_0_0_1.png")

        PicGoodLuck1_1.Image = System.Drawing.Image.FromFile("images/Text_GoodLuck_0_0_1.png")

        PicCd_Im_0_3.Image = System.Drawing.Image.FromFile("images/Cd_Im_0_3.png")
        PicCd_Im_0_4.Image = System.Drawing.Image.FromFile("images/Cd_Im_0_4.png")
        PicBack0_0_0_Txt0_0_0.Image = System.Drawing.Image.FromFile("images/Back0_0_0_Txt0_0_0.png")

        PicPanel0_0_0_FrObj0_0_1.Image = System.Drawing.Image.FromFile("images/Panel_0_0_0_FrObj0_0_1.png")

        ' PicLayerImage1_1 takes LayerCg14.png, a name with no matching number in the control.
        PicLayerImage1_1.Image = System.Drawing.Image.FromFile("images/LayerCg14.png")
        PicRaystar1.Image = System.Drawing.Image.FromFile("images/Raystar1.png")
        PicRaystar1_hn1.Image = System.Drawing.Image.FromFile("images/Raystar1_hn1.png")

        ' Thirteen numbered images, EndCg_01 to EndCg_13, each in a control of the same name.
        PicEndCg_01.Image = System.Drawing.Image.FromFile("images/EndCg_01.png")
        PicEndCg_02.Image = System.Drawing.Image.FromFile("images/EndCg_02.png")
        PicEndCg_03.Image = System.Drawing.Image.FromFile("images/EndCg_03.png")
        PicEndCg_04.Image = System.Drawing.Image.FromFile("images/EndCg_04.png")
        PicEndCg_05.Image = System.Drawing.Image.FromFile("images/EndCg_05.png")
        PicEndCg_06.Image = System.Drawing.Image.FromFile("images/EndCg_06.png")
        PicEndCg_07.Image = System.Drawing.Image.FromFile("images/EndCg_07.png")
        PicEndCg_08.Image = System.Drawing.Image.FromFile("images/EndCg_08.png")
        PicEndCg_09.Image = System.Drawing.Image.FromFile("images/EndCg_09.png")
        PicEndCg_10.Image = System.Drawing.Image.FromFile("images/EndCg_10.png")
        PicEndCg_11.Image = System.Drawing.Image.FromFile("images/EndCg_11.png")
        PicEndCg_12.Image = System.Drawing.Image.FromFile("images/EndCg_12.png")
        PicEndCg_13.Image = System.Drawing.Image.FromFile("images/EndCg_13.png")

        ' Gage_En_0 has six images, 00 to 05, while Gage_En_1 and Gage_En_2 below have five each,
        ' 01 to 05.
        PicGage_En_0_0_00.Image = System.Drawing.Image.FromFile("images/Gage_En_0_0_00.png")
        PicGage_En_0_0_01.Image = System.Drawing.Image.FromFile("images/Gage_En_0_0_01.png")
        PicGage_En_0_0_02.Image = System.Drawing.Image.FromFile("images/Gage_En_0_0_02.png")
        PicGage_En_0_0_03.Image = System.Drawing.Image.FromFile("images/Gage_En_0_0_03.png")
        PicGage_En_0_0_04.Image = System.Drawing.Image.FromFile("images/Gage_En_0_0_04.png")
        PicGage_En_0_0_05.Image = System.Drawing.Image.FromFile("images/Gage_En_0_0_05.png")

        PicGage_En_1_0_01.Image = System.Drawing.Image.FromFile("images/Gage_En_1_0_01.png")
        PicGage_En_1_0_02.Image = System.Drawing.Image.FromFile("images/Gage_En_1_0_02.png")
        PicGage_En_1_0_03.Image = System.Drawing.Image.FromFile("images/Gage_En_1_0_03.png")
        PicGage_En_1_0_04.Image = System.Drawing.Image.FromFile("images/Gage_En_1_0_04.png")
        PicGage_En_1_0_05.Image = System.Drawing.Image.FromFile("images/Gage_En_1_0_05.png")

        PicGage_En_2_0_01.Image = System.Drawing.Image.FromFile("images/Gage_En_2_0_01.png")
        PicGage_En_2_0_02.Image = System.Drawing.Image.FromFile("images/Gage_En_2_0_02.png")
        PicGage_En_2_0_03.Image = System.Drawing.Image.FromFile("images/Gage_En_2_0_03.png")
        PicGage_En_2_0_04.Image = System.Drawing.Image.FromFile("images/Gage_En_2_0_04.png")
        PicGage_En_2_0_05.Image = System.Drawing.Image.FromFile("images/Gage_En_2_0_05.png")

        PicGameOverCG_J01.Image = System.Drawing.Image.FromFile("images/GameOverCG_J01.png")
        PicGameOverCG_J02.Image = System.Drawing.Image.FromFile("images/GameOverCG_J02.png")
        PicGameOverCG_J03.Image = System.Drawing.Image.FromFile("images/GameOverCG_J03.png")

        ' The menu is attached only to PicOnScreen1, so right-clicking elsewhere on the form does
        ' not open it.
        PicOnScreen1.ContextMenuStrip = ContextMenuStrip1 'マウスの右クリックメニュー

        ' These eleven items are set checked at this point on every launch, before the game timer
        ' starts.
        Timer40ToolStripMenuItem.Checked = True
        BgmToolStripMenuItem.Checked = True
        DToolStripMenuItem.Checked = True
        GageToolStripMenuItem.Checked = True
        LockMarkToolStripMenuItem.Checked = True
        LockLaserToolStripMenuItem.Checked = True
        SpeedUpToolStripMenuItem.Checked = True
        MousePlayToolStripMenuItem.Checked = True
        BladeCircleToolStripMenuItem.Checked = True
        ScoreToolStripMenuItem.Checked = True
        FormToolStripMenuItem.Checked = True

        ' Both Init calls finish before Timer1 is enabled, so no tick can run on state they have
        ' not yet set.
        InitJiki1_1()
        InitData1_1()

        ' A Windows Forms Timer raises Tick through the message loop on the UI thread, so the
        ' first tick comes only after this Load handler returns.
        Timer1.Enabled = True 'ゲームを開始する

        ' BackgroundLoop plays the wave file asynchronously and repeats it until stopped.
        ' My.Computer.Audio plays one sound at a time, so any later Play call replaces this loop.
        ' By now Timer1 is already running, so a missing sound file throws only after the game has
        ' started.
        My.Computer.Audio.Play("sound/bgm01_loop3_f_in_out.wav", AudioPlayMode.BackgroundLoop)
    End Sub

    ''' <summary>
    ''' Chooses the wallpaper from m_Back_No. Values 0 and 1 share Kabegami01_01, 2 to 9 map to the
    ''' file of that number, and anything 10 or above uses Kabegami01_10; m_Back_No = 12 loads
    ''' Kabegami01_10.jpg. A negative value matches no branch, so the background stays as it was.
    ''' </summary>
    Public Sub Kabegami_Change()
        ' The current image is kept so it can be disposed once a new one replaces it.
        Dim oldBack As System.Drawing.Image = Me.BackgroundImage
        ' The Ifs are separate, not ElseIf, but their ranges do not overlap, so at most one of
        ' them assigns a new image.
        If (m_Back_No = 0 Or m_Back_No = 1) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_01.jpg")
        If (m_Back_No = 2) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_02.jpg")
        If (m_Back_No = 3) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_03.jpg")
        If (m_Back_No = 4) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_04.jpg")
        If (m_Back_No = 5) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_05.jpg")
        If (m_Back_No = 6) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_06.jpg")
        If (m_Back_No = 7) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_07.jpg")
        If (m_Back_No = 8) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_08.jpg")
        If (m_Back_No = 9) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_09.jpg")
        If (m_Back_No >= 10) Then Me.BackgroundImage = System.Drawing.Image.FromFile("images/Kabegami01_10.jpg")
        ' Disposal releases the old bitmap and the file lock it holds. When no branch matched,
        ' oldBack is still the live background, so the identity check leaves it alone. Calling
        ' again with the same number loads a fresh copy and disposes the previous one.
        If oldBack IsNot Nothing AndAlso oldBack IsNot Me.BackgroundImage Then oldBack.Dispose()
    End Sub

    ''' <summary>
    ''' Resets six fields to zero. The two Dr fields get Double zero and the other four get Integer
    ''' zero.
    ''' </summary>
    Public Sub InitAutoPlay_Jiki1_1()
        AutoPlay_Jiki1_1_Cmt = 0
        AutoPlay_Jiki1_1_Cm = 0

        AutoPlay_Jiki1_1_Drt1 = 0
        ' The # suffix makes 0.0 a Double literal, matching the type of the Dr fields it is
        ' assigned to.
        AutoPlay_Jiki1_1_Dr1 = 0.0#

        AutoPlay_Jiki1_1_Drt2 = 0
        AutoPlay_Jiki1_1_Dr2 = 0.0#
    End Sub

End Class
