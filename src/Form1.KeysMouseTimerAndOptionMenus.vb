' Turns keyboard, mouse and menu input into values stored in Form1 fields and into Timer1
' settings; nothing here moves or draws anything itself. Arrow keys and mouse movement write the
' ship's velocity or position, and Space, N, B and clicks raise shot flags and step weapon numbers
' for the ship and for whichever companion m_Jiki_No selects. Screen_Layout_No, stepped by
' double-clicks, both arranges the picture boxes and decides how arrows and mouse coordinates map
' onto the ship's axes, so the key, key-up and mouse handlers must all agree on layout 2. Most
' mode flags can be set both from keys and from menu items, but the keys never update the menu
' check marks, so the two can disagree.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arrow keys set a velocity that stays until the matching key is released. When
    ''' Screen_Layout_No = 2 the play area is turned on its side, so each arrow moves the ship along
    ''' the other axis. KeyUp clears the same axis, so a change to the mapping here must also be made
    ''' there.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Every arrow velocity is 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level, negated for
        ' up or left; with an item speed of 2 and a speed level of 1 the ship gets 11 or -11 on
        ' one axis, and the other axis keeps its value.
        Select Case e.KeyCode

            Case Keys.Up

                ' In layout 2 the Up key moves the ship left, so it sets Dx and bumps the same _2
                ' counter pair that Left bumps in the other layouts.
                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dx = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)  '左へ移動（キャラの初期の速さ）

                    ' Each counter grows by 2 (Sx) or 4 (Sy) per press only while it is within
                    ' 0..20, so it can overshoot once: Sx at 20 becomes 22 and Sy at 20 becomes
                    ' 24, and neither grows after that; a negative value is never bumped here.
                    If (ch_Jiki1_1_Sx1_2 >= 0) And (ch_Jiki1_1_Sx1_2 <= 20) Then
                        ch_Jiki1_1_Sx1_2 += 2
                    End If
                    If (ch_Jiki1_1_Sy1_2 >= 0) And (ch_Jiki1_1_Sy1_2 <= 20) Then
                        ch_Jiki1_1_Sy1_2 += 4
                    End If
                Else
                    ch_Jiki1_1_Dy = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)  '上へ移動（キャラの初期の速さ）
                End If
                ' Only while m_GameTime is within 101..200 do the arrows also pick the companion:
                ' Up and Down pick 3, Left picks 1, Right picks 2; outside that window m_Jiki_No
                ' is left alone.
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If

            Case Keys.Down

                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dx = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level  '右へ移動（キャラの初期の速さ）

                    ' In layout 2 Down moves the ship right, so it feeds the _1 counter pair that
                    ' Right uses in the other layouts.
                    If (ch_Jiki1_1_Sx1_1 >= 0) And (ch_Jiki1_1_Sx1_1 <= 20) Then
                        ch_Jiki1_1_Sx1_1 += 2
                    End If
                    If (ch_Jiki1_1_Sy1_1 >= 0) And (ch_Jiki1_1_Sy1_1 <= 20) Then
                        ch_Jiki1_1_Sy1_1 += 4
                    End If
                Else
                    ch_Jiki1_1_Dy = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level  '下へ移動（キャラの初期の速さ）
                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If

            Case Keys.Left

                ' In layout 2 Left moves the ship down (positive Dy) and does not touch the
                ' counters; they are bumped only by whichever key moves the ship along X.
                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dy = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level  '下へ移動（キャラの初期の速さ）
                Else
                    ch_Jiki1_1_Dx = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)  '左へ移動（キャラの初期の速さ）

                    If (ch_Jiki1_1_Sx1_2 >= 0) And (ch_Jiki1_1_Sx1_2 <= 20) Then
                        ch_Jiki1_1_Sx1_2 += 2
                    End If
                    If (ch_Jiki1_1_Sy1_2 >= 0) And (ch_Jiki1_1_Sy1_2 <= 20) Then
                        ch_Jiki1_1_Sy1_2 += 4
                    End If
                End If
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 1
                End If

            Case Keys.Right

                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dy = -(8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level)  '上へ移動（キャラの初期の速さ）
                Else
                    ch_Jiki1_1_Dx = 8 + ch_Item1_1_Jiki1_1_Speed + m_Jiki_Speed_Level  '右へ移動（キャラの初期の速さ）

                    If (ch_Jiki1_1_Sx1_1 >= 0) And (ch_Jiki1_1_Sx1_1 <= 20) Then
                        ch_Jiki1_1_Sx1_1 += 2
                    End If
                    If (ch_Jiki1_1_Sy1_1 >= 0) And (ch_Jiki1_1_Sy1_1 <= 20) Then
                        ch_Jiki1_1_Sy1_1 += 4
                    End If
                End If
                ' Right chooses companion 2 in the selection window, regardless of layout.
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 2
                End If

            Case Keys.Space

                ' The ship's shot flag is always raised; the companion flags are raised only for
                ' the companion currently selected, so with m_Jiki_No = 1 only the ship's flag
                ' changes.
                ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
                If m_Jiki_No = 2 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                End If
                If m_Jiki_No = 3 Then
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                End If

            Case Keys.B

                ' The ship's weapon number counts up through 0..11 and wraps: 11 becomes 12, which
                ' the test turns into 0.
                ch_Jiki1_1_Shot1_1_3Wt1_1_No += 1
                If ch_Jiki1_1_Shot1_1_3Wt1_1_No >= 1 + 11 Then
                    ch_Jiki1_1_Shot1_1_3Wt1_1_No = 0
                End If
                If m_Jiki_No = 2 Then
                    ' Companion weapon numbers count down instead, through 11..0: 0 becomes -1,
                    ' which is replaced by 11. Only the selected companion's pair is stepped.
                    ch_Jbk1_2_Shot1_1_3Wt1_1_No -= 1
                    If ch_Jbk1_2_Shot1_1_3Wt1_1_No <= -1 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_1_No = 1 + 10
                    End If
                    ch_Jbk1_2_Shot1_1_3Wt1_2_No -= 1
                    If ch_Jbk1_2_Shot1_1_3Wt1_2_No <= -1 Then
                        ch_Jbk1_2_Shot1_1_3Wt1_2_No = 1 + 10
                    End If
                End If
                If m_Jiki_No = 3 Then
                    ch_Jbk1_3_Shot1_1_3Wt1_1_No -= 1
                    If ch_Jbk1_3_Shot1_1_3Wt1_1_No <= -1 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_1_No = 1 + 10
                    End If
                    ch_Jbk1_3_Shot1_1_3Wt1_2_No -= 1
                    If ch_Jbk1_3_Shot1_1_3Wt1_2_No <= -1 Then
                        ch_Jbk1_3_Shot1_1_3Wt1_2_No = 1 + 10
                    End If
                End If

            Case Keys.N

                ' N raises the same flags as Space, but KeyUp clears them only for Space, so flags
                ' raised by N stay at 1 in this file until Space is released or a handler
                ' elsewhere clears them.
                ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
                If m_Jiki_No = 2 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                    ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                End If
                If m_Jiki_No = 3 Then
                    ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                    ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                End If

            Case Keys.Z

                ' Z, X and C pick companion 1, 2 or 3 directly, again only inside the 101..200
                ' game-time window.
                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 1
                End If

            Case Keys.X

                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 2
                End If

            Case Keys.C

                If m_GameTime >= 101 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If

            Case Keys.Q

                ' Q and W set the same D2_1D value as DToolStripMenuItem, without updating that
                ' item's check mark.
                D2_1D = 1

            Case Keys.W

                D2_1D = 0

            Case Keys.S

                ' S pauses and A resumes Timer1; StopToolStripMenuItem's check mark is not changed
                ' to match.
                If Timer1.Enabled = True Then
                    Timer1.Enabled = False
                End If

            Case Keys.A

                If Timer1.Enabled = False Then
                    Timer1.Enabled = True
                End If

            Case Keys.E

                ' E/R, T/Y, U/I and O/P each switch one flag to 0 or 1, the same flags the lock
                ' mark, lock laser, invincibility and speed-up menu items set.
                m_Lock_On = 0

            Case Keys.R

                m_Lock_On = 1

            Case Keys.T

                m_Laser_On = 0

            Case Keys.Y

                m_Laser_On = 1

            Case Keys.U

                m_Muteki_Mode = 0

            Case Keys.I

                m_Muteki_Mode = 1

            Case Keys.O

                m_SpeedUp_On = 0

            Case Keys.P

                m_SpeedUp_On = 1

            Case Keys.F1

                ' F1 and F4 both set m_Gage_On to 0, F2 sets 1 and F3 sets 2; the Gage menu item
                ' can only produce 0 or 1.
                m_Gage_On = 0

            Case Keys.F2

                m_Gage_On = 1

            Case Keys.F3

                m_Gage_On = 2

            Case Keys.F4

                m_Gage_On = 0

            Case Keys.F5

                ' F5/F6 give the same m_Filter_On values as the Filter menu item, and F7/F8 switch
                ' m_Shot_Stf_On, which only these keys set here.
                m_Filter_On = 0

            Case Keys.F6

                m_Filter_On = 1

            Case Keys.F7

                m_Shot_Stf_On = 0

            Case Keys.F8

                m_Shot_Stf_On = 1

            Case Keys.Escape

                ' Escape closes the form the same way as the Exit menu item.
                Me.Close()  'フォームを閉じる

        End Select

    End Sub

    ''' <summary>
    ''' This releases only the axis its key set in KeyDown, under the same Screen_Layout_No = 2
    ''' remapping. A key pressed while the layout changes can clear a different axis from the one it
    ''' set.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Releasing a key only zeroes a velocity axis; the Sx/Sy counters bumped on key-down are
        ' not reset here.
        Select Case e.KeyCode

            Case Keys.Up

                ' Releasing either key of an axis zeroes that whole axis, so with Up and Down both
                ' held, letting go of one stops vertical movement even though the other is still
                ' down.
                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dx = 0  'コントロールキーに指を離してキーボードのキーから、
                Else
                    ch_Jiki1_1_Dy = 0  'コントロールキーに指を離してキーボードのキーから、
                End If

            Case Keys.Down

                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dx = 0  'コントロールキーに指を離してキーボードのキーから、
                Else
                    ch_Jiki1_1_Dy = 0  'コントロールキーに指を離してキーボードのキーから、
                End If

            Case Keys.Left

                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dy = 0  'コントロールキーに指を離してキーボードのキーから、
                Else
                    ch_Jiki1_1_Dx = 0  'コントロールキーに指を離してキーボードのキーから、
                End If

            Case Keys.Right

                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Dy = 0  'コントロールキーに指を離してキーボードのキーから、
                Else
                    ch_Jiki1_1_Dx = 0  'コントロールキーに指を離してキーボードのキーから、
                End If

            Case Keys.Space

                ' All five shot flags are cleared regardless of m_Jiki_No, so flags raised for one
                ' companion do not stay set after a switch to another while Space is held.
                ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 0
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 0
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 0
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 0
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 0

        End Select

    End Sub

    ''' <summary>
    ''' Mouse steering works only when m_Mouse_On is 1 and m_GameTime is within 291..3900; it sets
    ''' the ship's position directly and leaves the arrow-key velocities untouched.
    ''' </summary>
    Private Sub PicOnScreen1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicOnScreen1.MouseMove

        If m_Mouse_On = 1 Then
            If m_GameTime >= 291 And m_GameTime <= 3900 Then
                ' The layout 2 test must match KeyDown's: there, moving the cursor down raises Px
                ' and moving it right lowers Py, just as Down and Right do with the keys.
                If Screen_Layout_No = 2 Then
                    ch_Jiki1_1_Px = e.Y - 25
                    ' Example for layout 2 with a box height of 550: e.X = 0 gives Py = 665 and
                    ' e.X = 550 gives Py = 115, while e.Y = 100 gives Px = 75.
                    ch_Jiki1_1_Py = -e.X - 50 + PicOnScreen1.Height + 165
                Else
                    ' The ship is offset by 25 and 50 from the cursor, and half of the difference
                    ' between the 550 x 720 field and the box size is added; a 500-wide box adds
                    ' 25, so e.X = 300 gives Px = 300. CInt rounds halves to even, so a 551-wide
                    ' box gives -0.5 and adds 0.
                    ch_Jiki1_1_Px = CInt(e.X - 25 + (550 - PicOnScreen1.Width) / 2)
                    ch_Jiki1_1_Py = CInt(e.Y - 50 + (720 - PicOnScreen1.Height) / 2)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' With mouse mode on, a click combines Space and B: it raises the shot flags and steps the
    ''' weapon numbers for the ship and the selected companion. Nothing here lowers the flags again;
    ''' KeyUp does that only on a Space release.
    ''' </summary>
    Private Sub PicOnScreen1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOnScreen1.Click

        If m_Mouse_On = 1 Then
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ' The ship's number wraps 11 to 0 and the companion numbers wrap 0 to 11, exactly as
            ' with the B key, so mixing keys and clicks keeps both within 0..11.
            ch_Jiki1_1_Shot1_1_3Wt1_1_No += 1
            If ch_Jiki1_1_Shot1_1_3Wt1_1_No >= 1 + 11 Then
                ch_Jiki1_1_Shot1_1_3Wt1_1_No = 0
            End If
            If m_Jiki_No = 2 Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No -= 1
                If ch_Jbk1_2_Shot1_1_3Wt1_1_No <= -1 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_1_No = 1 + 10
                End If
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No -= 1
                If ch_Jbk1_2_Shot1_1_3Wt1_2_No <= -1 Then
                    ch_Jbk1_2_Shot1_1_3Wt1_2_No = 1 + 10
                End If
            End If
            If m_Jiki_No = 3 Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No -= 1
                If ch_Jbk1_3_Shot1_1_3Wt1_1_No <= -1 Then
                    ch_Jbk1_3_Shot1_1_3Wt1_1_No = 1 + 10
                End If
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No -= 1
                If ch_Jbk1_3_Shot1_1_3Wt1_2_No <= -1 Then
                    ch_Jbk1_3_Shot1_1_3Wt1_2_No = 1 + 10
                End If
            End If

            ' Inside the selection window each click advances Click_Jiki_No before testing it, so
            ' starting from 0 successive clicks choose companions 1, 2, 3, 1, 2, 3, and the
            ' seventh click only resets the count to 0 without changing m_Jiki_No.
            If m_GameTime >= 101 And m_GameTime <= 200 Then
                Click_Jiki_No += 1
                ' This branch runs only if Click_Jiki_No was -1 before the click, because the
                ' increment above moves any value from 0 upward to at least 1.
                If Click_Jiki_No = 0 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 1 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 2 Then
                    m_Jiki_No = 2
                End If
                If Click_Jiki_No = 3 Then
                    m_Jiki_No = 3
                End If
                If Click_Jiki_No = 4 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 5 Then
                    m_Jiki_No = 2
                End If
                If Click_Jiki_No = 6 Then
                    m_Jiki_No = 3
                End If
                If Click_Jiki_No >= 7 Then
                    Click_Jiki_No = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each double-click moves to the next of six layouts, 0 to 5. A double-click also raises a
    ''' Click first, so with mouse mode on it fires shots and advances the companion cycle as well.
    ''' </summary>
    Private Sub PicOnScreen1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOnScreen1.DoubleClick

        Screen_Layout_No += 1
        ' Layouts 0 and 4 are the same: a 566 x 740 window with the picture box in the corner; the
        ' window's position is not reset.
        If Screen_Layout_No = 0 Then
            Me.Size = New Size(566, 740)
            PicOnScreen1.Left = 0
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(Screen_Width, Screen_Height)
        End If
        ' Layouts 1 and 3 are the same: the window moves to the screen corner at 1290 x 758 with
        ' the box 365 pixels in.
        If Screen_Layout_No = 1 Then
            Me.Left = 0
            Me.Top = 0
            Me.Size = New Size(1290, 758)
            PicOnScreen1.Left = 365
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(Screen_Width, Screen_Height)
        End If
        ' Layout 2 swaps the box's width and height to show the field on its side, and turns on
        ' the remapped arrows and mouse coordinates in the handlers above.
        If Screen_Layout_No = 2 Then
            Me.Left = 0
            Me.Top = 0
            Me.Size = New Size(1290, 758)
            PicOnScreen1.Left = 280
            PicOnScreen1.Top = 85
            PicOnScreen1.Size = New Size(Screen_Height, Screen_Width)
        End If
        If Screen_Layout_No = 3 Then
            Me.Left = 0
            Me.Top = 0
            Me.Size = New Size(1290, 758)
            PicOnScreen1.Left = 365
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(Screen_Width, Screen_Height)
        End If
        If Screen_Layout_No = 4 Then
            Me.Size = New Size(566, 740)
            PicOnScreen1.Left = 0
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(Screen_Width, Screen_Height)
        End If
        ' Only layout 5 places PicOnScreen2, beside PicOnScreen1; the other layouts never move or
        ' resize it, so it keeps this place afterwards.
        If Screen_Layout_No = 5 Then
            Me.Size = New Size(1290, 758)
            PicOnScreen1.Left = 90
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New Size(Screen_Width, Screen_Height)
            PicOnScreen2.Left = 640
            PicOnScreen2.Top = 0
            PicOnScreen2.Size = New Size(Screen_Width, Screen_Height)
        End If
        ' After layout 5 the value reaches 6 and is set to -1, which matches no layout, so that
        ' double-click leaves the screen unchanged and the next one returns to layout 0.
        If Screen_Layout_No >= 6 Then
            Screen_Layout_No = -1
        End If

    End Sub

    ''' <summary>
    ''' Clicks on the form itself cycle the border: clicks 1 and 3 remove it, 2 and 4 restore a
    ''' sizable border, and the fifth only resets the count, so it changes nothing.
    ''' FormToolStripMenuItem is not updated.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        Form_Click_Cnt += 1
        If Form_Click_Cnt = 1 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        End If
        If Form_Click_Cnt = 2 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If
        If Form_Click_Cnt = 3 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        End If
        If Form_Click_Cnt = 4 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If
        If Form_Click_Cnt >= 5 Then
            Form_Click_Cnt = 0
        End If

    End Sub

    ''' <summary>
    ''' Closes the form, as Escape does.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()  'フォームを閉じる

    End Sub

    ''' <summary>
    ''' The Timer handlers behave as a single-choice group: the clicked item sets Timer1.Interval in
    ''' milliseconds, here 5, but only if it reads as checked, and then every other interval item is
    ''' unchecked either way.
    ''' </summary>
    Private Sub Timer5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5ToolStripMenuItem.Click

        ' If the click leaves this item unchecked the interval keeps its previous value, so no
        ' item is shown as checked while a rate is still in effect.
        If Timer5ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 5
        End If
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 10 ms, at most about 100 ticks a second; otherwise the same as the 5 ms item.
    ''' </summary>
    Private Sub Timer10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10ToolStripMenuItem.Click

        If Timer10ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 10
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 15 ms; same single-choice pattern, clearing the other twelve items.
    ''' </summary>
    Private Sub Timer15ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15ToolStripMenuItem.Click

        If Timer15ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 15
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 20 ms, at most 50 ticks a second; same pattern as the 5 ms item.
    ''' </summary>
    Private Sub Timer20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer20ToolStripMenuItem.Click

        If Timer20ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 20
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 25 ms; same pattern, and the interval is left unchanged if this item ends up unchecked.
    ''' </summary>
    Private Sub Timer25ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer25ToolStripMenuItem.Click

        If Timer25ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 25
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 30 ms; same single-choice pattern.
    ''' </summary>
    Private Sub Timer30ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer30ToolStripMenuItem.Click

        If Timer30ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 30
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 35 ms; same single-choice pattern.
    ''' </summary>
    Private Sub Timer35ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer35ToolStripMenuItem.Click

        If Timer35ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 35
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 40 ms, at most 25 ticks a second; same pattern.
    ''' </summary>
    Private Sub Timer40ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer40ToolStripMenuItem.Click

        If Timer40ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 40
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 45 ms; same single-choice pattern.
    ''' </summary>
    Private Sub Timer45ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer45ToolStripMenuItem.Click

        If Timer45ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 45
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 50 ms, at most 20 ticks a second; same pattern.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer50ToolStripMenuItem.Click

        If Timer50ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 50
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 60 ms; from here on the choices step by 10 ms instead of 5.
    ''' </summary>
    Private Sub Timer60ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer60ToolStripMenuItem.Click

        If Timer60ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 60
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 70 ms; same single-choice pattern.
    ''' </summary>
    Private Sub Timer70ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer70ToolStripMenuItem.Click

        If Timer70ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 70
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' 80 ms, the slowest choice, 16 times the 5 ms interval; same pattern.
    ''' </summary>
    Private Sub Timer80ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer80ToolStripMenuItem.Click

        If Timer80ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 80
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Checking starts the background music looping; the relative path is resolved against the
    ''' process's current directory, and checking it again restarts the track. Unchecking stops the
    ''' sound played through My.Computer.Audio.
    ''' </summary>
    Private Sub BgmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BgmToolStripMenuItem.Click

        If BgmToolStripMenuItem.Checked = True Then
            My.Computer.Audio.Play("sound/bgm01_loop3_f_in_out.wav", AudioPlayMode.BackgroundLoop)
        End If
        If BgmToolStripMenuItem.Checked = False Then
            My.Computer.Audio.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Sets m_Gage_On to 1 or 0 from the check mark; the F3 value of 2 cannot be chosen here.
    ''' </summary>
    Private Sub GageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GageToolStripMenuItem.Click

        If GageToolStripMenuItem.Checked = True Then
            m_Gage_On = 1
        End If
        If GageToolStripMenuItem.Checked = False Then
            m_Gage_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into D2_1D, the value Q and W also set.
    ''' </summary>
    Private Sub DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DToolStripMenuItem.Click

        If DToolStripMenuItem.Checked = True Then
            D2_1D = 1
        End If
        If DToolStripMenuItem.Checked = False Then
            D2_1D = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into m_Filter_On, the flag F5 and F6 also set.
    ''' </summary>
    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click

        If FilterToolStripMenuItem.Checked = True Then
            m_Filter_On = 1
        End If
        If FilterToolStripMenuItem.Checked = False Then
            m_Filter_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into m_Score_On, which no key in this file changes.
    ''' </summary>
    Private Sub ScoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScoreToolStripMenuItem.Click

        If ScoreToolStripMenuItem.Checked = True Then
            m_Score_On = 1
        End If
        If ScoreToolStripMenuItem.Checked = False Then
            m_Score_On = 0
        End If

    End Sub

    ''' <summary>
    ''' A checked Stop item disables Timer1 and an unchecked one enables it again, the same as the S
    ''' and A keys.
    ''' </summary>
    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click

        If StopToolStripMenuItem.Checked = True Then
            Timer1.Enabled = False
        End If
        If StopToolStripMenuItem.Checked = False Then
            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Checked restores a sizable border and unchecked removes it; the form-click counter is not
    ''' changed, so a later form click may repeat the current style.
    ''' </summary>
    Private Sub FormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormToolStripMenuItem.Click

        If FormToolStripMenuItem.Checked = True Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If
        If FormToolStripMenuItem.Checked = False Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into m_Lock_On, also set by E and R.
    ''' </summary>
    Private Sub LockMarkToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LockMarkToolStripMenuItem.Click

        If LockMarkToolStripMenuItem.Checked = True Then
            m_Lock_On = 1
        End If
        If LockMarkToolStripMenuItem.Checked = False Then
            m_Lock_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into m_Laser_On, also set by T and Y.
    ''' </summary>
    Private Sub LockLaserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LockLaserToolStripMenuItem.Click

        If LockLaserToolStripMenuItem.Checked = True Then
            m_Laser_On = 1
        End If
        If LockLaserToolStripMenuItem.Checked = False Then
            m_Laser_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into m_SpeedUp_On, also set by O and P.
    ''' </summary>
    Private Sub SpeedUpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpeedUpToolStripMenuItem.Click

        If SpeedUpToolStripMenuItem.Checked = True Then
            m_SpeedUp_On = 1
        End If
        If SpeedUpToolStripMenuItem.Checked = False Then
            m_SpeedUp_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the check mark into m_Muteki_Mode, also set by U and I.
    ''' </summary>
    Private Sub MutekiModeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MutekiModeToolStripMenuItem.Click

        If MutekiModeToolStripMenuItem.Checked = True Then
            m_Muteki_Mode = 1
        End If
        If MutekiModeToolStripMenuItem.Checked = False Then
            m_Muteki_Mode = 0
        End If

    End Sub

End Class
