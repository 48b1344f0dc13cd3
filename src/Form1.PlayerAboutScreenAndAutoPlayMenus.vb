' Menu click handlers that write game settings on Form1 and keep each group of menu items acting
' as a single choice. The groups are a value in m_Jiki_Suu, a screen layout in Screen_Layout_No
' with matching form and picture-box geometry, and a level in m_AutoPlay_On. Every setting handler
' reads its own item's Checked state, writes its value only when that state is True, and then
' unchecks every other item in its group, so at most one item stays checked. The Version item
' opens a second form without blocking, and Dispose releases the designer's component container.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。

#End Region

    ''' <summary>
    ''' Sets m_Jiki_Suu to 20. The value groups across this file share this shape, and each handler
    ''' differs only in the number it stores and in which item it leaves out of its clear list.
    ''' </summary>
    Private Sub JIkiSuu20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu20ToolStripMenuItem.Click
        ' If the item reads unchecked when the handler runs, m_Jiki_Suu keeps its previous value.
        ' The other items below are still cleared, which leaves no item in the group checked.
        If JikiSuu20ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 20
            ' Every value handler in this file writes these two fields together with m_Jiki_Suu.
            ' If a new value is added, it needs the same three writes so it behaves like the
            ' existing choices.
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        ' The group has seventeen items (0, 1, 2, 3, 4, 5, 10, 20, 30, 40, 50, 100, 500, 1000,
        ' 5000, 10000, 50000), so each handler clears the sixteen that are not its own. Adding an
        ' item means adding a clear line to every handler.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        ' The 10000 item is spelled JIkiSuu10000 with a capital I. References must match that
        ' spelling exactly.
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern with the value 30. Its clear list includes the 20 item and omits its own.
    ''' </summary>
    Private Sub JikiSuu30ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu30ToolStripMenuItem.Click
        If JikiSuu30ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 30
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern with the value 40.
    ''' </summary>
    Private Sub JikiSuu40ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu40ToolStripMenuItem.Click
        If JikiSuu40ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 40
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern with the value 50.
    ''' </summary>
    Private Sub JikiSuu50ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu50ToolStripMenuItem.Click
        If JikiSuu50ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 50
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern with the value 100.
    ''' </summary>
    Private Sub JikiSuu100ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu100ToolStripMenuItem.Click
        If JikiSuu100ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 100
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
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
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern with the value 500.
    ''' </summary>
    Private Sub JikiSuu500ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu500ToolStripMenuItem.Click
        If JikiSuu500ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 500
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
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
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern with the value 1000.
    ''' </summary>
    Private Sub JikiSuu1000ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu1000ToolStripMenuItem.Click
        If JikiSuu1000ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 1000
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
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
        JikiSuu5000ToolStripMenuItem.Checked = False
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Same pattern with the value 5000.
    ''' </summary>
    Private Sub JikiSuu5000ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu5000ToolStripMenuItem.Click
        If JikiSuu5000ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 5000
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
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
        JIkiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 10000. The handler and control names keep the capital-I spelling of this item.
    ''' </summary>
    Private Sub JIkiSuu10000ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JIkiSuu10000ToolStripMenuItem.Click
        If JIkiSuu10000ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 10000
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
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
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 50000, the largest value in the group. Its clear list ends with the JIkiSuu10000
    ''' item.
    ''' </summary>
    Private Sub JikiSuu50000ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu50000ToolStripMenuItem.Click
        If JikiSuu50000ToolStripMenuItem.Checked Then
            m_Jiki_Suu = 50000
            ch_GameOver_cnt = 0
            ch_Jiki1_1_Active = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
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
    End Sub

    ''' <summary>
    ''' My.Forms returns the project's default instance of Version1. Show opens it modelessly, so
    ''' this form stays usable while it is open.
    ''' </summary>
    Private Sub VersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionToolStripMenuItem.Click
        My.Forms.Version1.Show()
    End Sub

    ''' <summary>
    ''' The three layout handlers act as one radio group: each sets Screen_Layout_No and the
    ''' geometry for its layout, then unchecks the other two items.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        If NormalToolStripMenuItem.Checked Then
            ' Screen_Layout_No is set to 1, 2 or 5 by these three handlers; no other code is set here.
            Screen_Layout_No = 1
            ' The Normal and Yoko layouts move the form to the screen's top-left corner. The dual
            ' layout leaves the form where it is.
            Me.Left = 0
            Me.Top = 0
            ' All three layouts use the same 1290 by 758 form size, so only the picture boxes
            ' change between them.
            Me.Size = New System.Drawing.Size(1290, 758)
            ' The right edge of the first picture box lands at 365 plus Screen_Width. For example,
            ' a width of 500 ends at 865, inside the 1290-wide form.
            PicOnScreen1.Left = 365
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New System.Drawing.Size(Screen_Width, Screen_Height)
        End If
        ' This handler does not move, resize or hide PicOnScreen2, so that box keeps whatever
        ' placement an earlier dual layout gave it.
        YokoToolStripMenuItem.Checked = False
        DualScreenToolStripMenuItem.Checked = False
    End Sub

    Private Sub YokoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YokoToolStripMenuItem.Click
        If YokoToolStripMenuItem.Checked Then
            ' Layout 2 gives the first picture box its width and height swapped, so it is laid out
            ' rotated by a quarter turn.
            Screen_Layout_No = 2
            Me.Left = 0
            Me.Top = 0
            Me.Size = New System.Drawing.Size(1290, 758)
            ' The box starts 280 from the left and 85 from the top. For example, with a width of
            ' 300 and a height of 400, it spans x 280 to 680 and y 85 to 385.
            PicOnScreen1.Left = 280
            PicOnScreen1.Top = 85
            ' Screen_Height is passed as the width and Screen_Width as the height. This is the
            ' reverse of the Normal and dual layouts.
            PicOnScreen1.Size = New System.Drawing.Size(Screen_Height, Screen_Width)
        End If
        ' Like Normal, this layout leaves PicOnScreen2 untouched.
        NormalToolStripMenuItem.Checked = False
        DualScreenToolStripMenuItem.Checked = False
    End Sub

    Private Sub DualScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DualScreenToolStripMenuItem.Click
        If DualScreenToolStripMenuItem.Checked Then
            ' Layout 5 places two picture boxes side by side, both at the full Screen_Width by
            ' Screen_Height size.
            Screen_Layout_No = 5
            Me.Size = New System.Drawing.Size(1290, 758)
            ' The first box starts at 90 and the second at 640. They stay apart only while
            ' Screen_Width is at most 550, since 90 plus 550 reaches 640.
            PicOnScreen1.Left = 90
            PicOnScreen1.Top = 0
            PicOnScreen1.Size = New System.Drawing.Size(Screen_Width, Screen_Height)
            PicOnScreen2.Left = 640
            PicOnScreen2.Top = 0
            PicOnScreen2.Size = New System.Drawing.Size(Screen_Width, Screen_Height)
        End If
        ' This clears the other two layout items, matching the pattern of the Normal and Yoko
        ' handlers.
        NormalToolStripMenuItem.Checked = False
        YokoToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The four auto-play handlers share m_AutoPlay_On, with 0 for off and 1, 2 or 3 for the
    ''' numbered items. Each handler unchecks the other three items.
    ''' </summary>
    Private Sub AutoPlayOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlayOffToolStripMenuItem.Click
        ' The single-line If writes 0 only when the item reads checked. The other three items are
        ' cleared either way.
        If AutoPlayOffToolStripMenuItem.Checked Then m_AutoPlay_On = 0
        AutoPlayOn1ToolStripMenuItem.Checked = False
        AutoPlayOn2ToolStripMenuItem.Checked = False
        AutoPlayOn3ToolStripMenuItem.Checked = False
    End Sub

    Private Sub AutoPlayOn1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlayOn1ToolStripMenuItem.Click
        ' This writes level 1. Its clear list names the remaining two numbered items and the Off
        ' item.
        If AutoPlayOn1ToolStripMenuItem.Checked Then m_AutoPlay_On = 1
        AutoPlayOn2ToolStripMenuItem.Checked = False
        AutoPlayOn3ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub AutoPlayOn2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlayOn2ToolStripMenuItem.Click
        ' Same pattern with level 2.
        If AutoPlayOn2ToolStripMenuItem.Checked Then m_AutoPlay_On = 2
        AutoPlayOn1ToolStripMenuItem.Checked = False
        AutoPlayOn3ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub AutoPlayOn3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPlayOn3ToolStripMenuItem.Click
        ' Same pattern with level 3.
        If AutoPlayOn3ToolStripMenuItem.Checked Then m_AutoPlay_On = 3
        AutoPlayOn1ToolStripMenuItem.Checked = False
        AutoPlayOn2ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False
    End Sub

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' DebuggerNonUserCode marks this as non-user code, so the debugger steps over it by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs MyBase.Dispose even if disposing the components container throws,
        ' so the form's own resources are still released.
        Try
            ' The components container is released only on an explicit Dispose call (disposing
            ' True), not when the call comes from finalization.
            If disposing Then
                ' components stays Nothing when the designer created no components that need it,
                ' so the check avoids a null dereference.
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
