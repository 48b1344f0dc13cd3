' Turns menu clicks into integer flags and selection numbers stored in Form1 fields; the handlers
' only write state and draw or start nothing themselves. Two handlers copy a menu item's Checked
' state into a 1 or 0 flag. Twelve ShotNo handlers act as one radio group: choice n writes n-1
' into the ch_Jiki1_1 shot number and, when m_Jiki_No is 2 or 3, the mirrored value 12-n into both
' ch_Jbk slots for that mode, then unchecks the rest of the group. The JikiSuu handlers form a
' second radio group that stores a count in m_Jiki_Suu and resets ch_GameOver_cnt and
' ch_Jiki1_1_Active. Every handler reads Checked as it stands when Click is raised, so its result
' follows the item's state at that moment.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors the item's Checked state into m_Mouse_On as 1 for checked and 0 for unchecked, so
    ''' after each click the integer flag agrees with the menu tick.
    ''' </summary>
    Private Sub MousePlayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MousePlayToolStripMenuItem.Click
        If MousePlayToolStripMenuItem.Checked = True Then
            m_Mouse_On = 1

        End If
        ' A second independent If rather than Else; Checked cannot change between the two tests,
        ' so exactly one of the two assignments runs on every click.
        If MousePlayToolStripMenuItem.Checked = False Then
            m_Mouse_On = 0

        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the mouse item: m_Jiki_BladeCircle becomes 1 when the item is checked and 0
    ''' otherwise, keeping the integer 1/0 convention of the other flags rather than a Boolean.
    ''' </summary>
    Private Sub BladeCircleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BladeCircleToolStripMenuItem.Click
        If BladeCircleToolStripMenuItem.Checked = True Then
            m_Jiki_BladeCircle = 1

        End If
        ' As above, the two tests cover both Boolean values, so the field is always overwritten
        ' and never left at a stale value.
        If BladeCircleToolStripMenuItem.Checked = False Then
            m_Jiki_BladeCircle = 0

        End If
    End Sub



    ' ツール-----------------------------------------
    Private Sub ShotNo1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo1ToolStripMenuItem.Click
        ' Only a click that leaves ShotNo1 checked writes anything. If the click leaves it
        ' unchecked, no field changes, yet the clearing below still runs, so the group can show no
        ' ticked item while the numbers from the last selection stay in force. Here the ch_Jiki1_1
        ' shot number becomes 0 and its _Py_Ft flag becomes 1.
        If ShotNo1ToolStripMenuItem.Checked = True Then

            '---------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ' Across the group the ch_Jiki1_1 number is the menu number minus one, giving 0 for
            ' ShotNo1 up to 11 for ShotNo12.
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 0
            ' The ch_Jbk numbers run the opposite way, 11 minus the ch_Jiki1_1 number, so the two
            ' always sum to 11; here 0 pairs with 11, and for ShotNo4 the trace is 3 and 8. Only
            ' the set matching m_Jiki_No is written. For any m_Jiki_No other than 2 or 3, just the
            ' ch_Jiki1_1 fields change and every ch_Jbk field keeps its previous value.
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ' Slots _1 and _2 of the same mode always receive the same number, and both of
                ' their _Py_Ft flags are set to 1 together.
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 11
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 11
            End If

            ' An independent If rather than ElseIf; m_Jiki_No holds a single value, so at most one
            ' of the two blocks runs.
            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 11
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 11
            End If


        End If

        ' Unchecking the eleven other ShotNo items makes the twelve behave as a radio group. It
        ' happens whether or not the clicked item ended up checked. Setting Checked from code does
        ' not raise Click, so these assignments do not re-enter the other handlers.
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    ''' <summary>
    ''' ShotNo2: ch_Jiki1_1 number 1 and ch_Jbk number 10 (1 + 10 = 11), written to the mode 2 or
    ''' mode 3 pair only when m_Jiki_No matches.
    ''' </summary>
    Private Sub ShotNo2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo2ToolStripMenuItem.Click
        If ShotNo2ToolStripMenuItem.Checked = True Then

            '---------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 1
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 10
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 10
            End If
            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 10
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 10
            End If

        End If

        ' Each handler's clearing list omits only its own item, so a new ShotNo choice has to be
        ' added to every list in the group to keep the radio behaviour.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo3ToolStripMenuItem.Click
        ' ShotNo3: ch_Jiki1_1 number 2, mirrored ch_Jbk number 9 for both slots of the active
        ' mode.
        If ShotNo3ToolStripMenuItem.Checked = True Then

            '-----------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 2
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 9
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 9
            End If
            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 9
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 9
            End If

        End If

        ' Clears every ShotNo item except ShotNo3, even when this click left ShotNo3 unchecked.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo4ToolStripMenuItem.Click
        ' ShotNo4: ch_Jiki1_1 number 3 and ch_Jbk number 8; the sum of 11 holds as in the other
        ' handlers.
        If ShotNo4ToolStripMenuItem.Checked = True Then

            '-----------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 3
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 8
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 8
            End If
            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 8
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 8
            End If

        End If

        ' Radio clearing for the group, skipping ShotNo4 itself.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo5ToolStripMenuItem.Click
        ' ShotNo5: ch_Jiki1_1 number 4 and ch_Jbk number 7. The _Py_Ft flags are set to 1 together
        ' with each number, as in every ShotNo handler.
        If ShotNo5ToolStripMenuItem.Checked = True Then

            '-----------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 4
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 7
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 7
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 7
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 7
            End If

        End If

        ' Clears the other eleven items; ShotNo5 is the one left out of the list.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False

        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo6ToolStripMenuItem.Click
        ' ShotNo6: ch_Jiki1_1 number 5 and ch_Jbk number 6, the last choice where the ch_Jbk value
        ' is still the larger one.
        If ShotNo6ToolStripMenuItem.Checked = True Then

            '-----------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 5
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 6
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 6
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 6
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 6
            End If

        End If

        ' Radio clearing, skipping ShotNo6.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False

        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo7ToolStripMenuItem.Click
        ' ShotNo7: ch_Jiki1_1 number 6 and ch_Jbk number 5; from here on the ch_Jbk value is below
        ' the ch_Jiki1_1 value.
        If ShotNo7ToolStripMenuItem.Checked = True Then

            '------------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 6
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 5
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 5
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 5
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 5
            End If

        End If

        ' Radio clearing, skipping ShotNo7.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False

        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo8ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo8ToolStripMenuItem.Click
        ' ShotNo8: ch_Jiki1_1 number 7 and ch_Jbk number 4 (7 + 4 = 11).
        If ShotNo8ToolStripMenuItem.Checked = True Then

            '----------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 7
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 4
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 4
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 4
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 4
            End If

        End If

        ' Radio clearing, skipping ShotNo8.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False

        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo9ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo9ToolStripMenuItem.Click
        ' ShotNo9: ch_Jiki1_1 number 8 and ch_Jbk number 3 for both slots of mode 2 or mode 3.
        If ShotNo9ToolStripMenuItem.Checked = True Then

            '------------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 8
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 3
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 3
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 3
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 3
            End If

        End If

        ' Radio clearing, skipping ShotNo9.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False

        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo10ToolStripMenuItem.Click
        ' ShotNo10: ch_Jiki1_1 number 9 and ch_Jbk number 2.
        If ShotNo10ToolStripMenuItem.Checked = True Then

            '-----------------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 9
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 2
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 2
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 2
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 2
            End If

        End If

        ' Radio clearing, skipping ShotNo10.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False

        ShotNo11ToolStripMenuItem.Checked = False
        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo11ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo11ToolStripMenuItem.Click
        ' ShotNo11: ch_Jiki1_1 number 10 and ch_Jbk number 1.
        If ShotNo11ToolStripMenuItem.Checked = True Then

            '-----------------------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 10
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 1
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 1
            End If

        End If

        ' Radio clearing, skipping ShotNo11.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False

        ShotNo12ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ShotNo12ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotNo12ToolStripMenuItem.Click
        ' ShotNo12 is the mirror of ShotNo1: ch_Jiki1_1 number 11 and ch_Jbk number 0, the top and
        ' bottom of the 0 to 11 range.
        If ShotNo12ToolStripMenuItem.Checked = True Then

            '-----------------------------------
            ch_Jiki1_1_Shot1_1_3Wt1_1_Py_Ft = 1
            ch_Jiki1_1_Shot1_1_3Wt1_1_No = 11
            If (m_Jiki_No = 2) Then
                ch_Jbk1_2_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_1_No = 0
                ch_Jbk1_2_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_2_Shot1_1_3Wt1_2_No = 0
            End If

            If (m_Jiki_No = 3) Then
                ch_Jbk1_3_Shot1_1_3Wt1_1_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_1_No = 0
                ch_Jbk1_3_Shot1_1_3Wt1_2_Py_Ft = 1
                ch_Jbk1_3_Shot1_1_3Wt1_2_No = 0
            End If

        End If

        ' Radio clearing, skipping ShotNo12, which closes the group of twelve.
        ShotNo1ToolStripMenuItem.Checked = False
        ShotNo2ToolStripMenuItem.Checked = False
        ShotNo3ToolStripMenuItem.Checked = False
        ShotNo4ToolStripMenuItem.Checked = False
        ShotNo5ToolStripMenuItem.Checked = False
        ShotNo6ToolStripMenuItem.Checked = False
        ShotNo7ToolStripMenuItem.Checked = False
        ShotNo8ToolStripMenuItem.Checked = False
        ShotNo9ToolStripMenuItem.Checked = False
        ShotNo10ToolStripMenuItem.Checked = False
        ShotNo11ToolStripMenuItem.Checked = False

    End Sub

    Private Sub JikiSuu0ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu0ToolStripMenuItem.Click
        ' Stores 0 in m_Jiki_Suu. Every JikiSuu handler also sets ch_GameOver_cnt to 0 and
        ' ch_Jiki1_1_Active to 1, so choosing any count, including 0, writes the same two values
        ' and only m_Jiki_Suu differs between choices. As with the ShotNo group, a click that
        ' leaves the item unchecked writes nothing, and the previous count stays in place.
        If JikiSuu0ToolStripMenuItem.Checked = True Then


            m_Jiki_Suu = 0
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' Unchecks the sixteen other count items, from JikiSuu1 up to JikiSuu50000, so the
        ' seventeen count items act as one radio group. Setting Checked from code raises no Click,
        ' so no other count handler runs and m_Jiki_Suu is not overwritten.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False

    End Sub
    Private Sub JikiSuu1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu1ToolStripMenuItem.Click
        ' Count 1 into m_Jiki_Suu, with the same reset of ch_GameOver_cnt and ch_Jiki1_1_Active as
        ' every count choice.
        If JikiSuu1ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 1
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' The clearing list leaves out only JikiSuu1; each count handler skips just its own item,
        ' so a new count item must be added to every list.
        JikiSuu0ToolStripMenuItem.Checked = False

        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False

    End Sub
    Private Sub JikiSuu2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu2ToolStripMenuItem.Click
        ' Count 2 into m_Jiki_Suu; the two reset assignments are identical to the other count
        ' handlers.
        If JikiSuu2ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 2
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' Radio clearing for the count group, skipping JikiSuu2.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False

        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False

    End Sub
    Private Sub JikiSuu3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu3ToolStripMenuItem.Click
        ' Count 3 into m_Jiki_Suu, followed by the shared reset of ch_GameOver_cnt to 0 and
        ' ch_Jiki1_1_Active to 1.
        If JikiSuu3ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 3
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' Radio clearing, skipping JikiSuu3.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False

        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False

    End Sub
    Private Sub JikiSuu4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu4ToolStripMenuItem.Click
        ' Count 4 into m_Jiki_Suu with the shared reset.
        If JikiSuu4ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 4
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' Radio clearing, skipping JikiSuu4.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False

        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False

    End Sub
    Private Sub JikiSuu5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu5ToolStripMenuItem.Click
        ' Count 5 into m_Jiki_Suu with the shared reset.
        If JikiSuu5ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 5
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' Radio clearing, skipping JikiSuu5.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False

        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False

    End Sub
    Private Sub JikiSuu10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        ' Count 10 into m_Jiki_Suu; after 5 the counts jump in steps rather than by one, and the
        ' stored value is the number written here, not the item's position in the menu.
        If JikiSuu10ToolStripMenuItem.Checked = True Then

            m_Jiki_Suu = 10
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' Radio clearing, skipping JikiSuu10; the larger count items from 20 to 50000 are cleared
        ' the same way as the smaller ones.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False

        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False

    End Sub

End Class
