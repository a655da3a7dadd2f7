' Lists the open windows and acts on them as a group: it closes them, toggles them between
' minimized and restored, or brings the checked ones to the front. On load the form enumerates
' top-level windows. When its Tag is 2 or PanicType is set, it then runs WindowClose at once,
' without waiting for a button. WindowClose reads each window handle from the second column of
' ListView1, and both of its endings close this form, which restarts frmStanby.Timer1 and disposes
' it. The shared flag minicon is flipped after every toggle and, with svMouseKirikae set, decides
' whether the next toggle restores or minimizes.
Option Explicit On
Imports System.Runtime.InteropServices

Public Class frmClose
    Private Declare Function IsIconic Lib "user32.dll" _
                        (ByVal hWnd As Integer) As Integer
    Private Declare Function PostMessage Lib "user32.dll" Alias "PostMessageW" _
            (ByVal hWnd As Integer, ByVal wMsg As Integer, _
            ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Const SW_MINIMIZE As Integer = 6
    Const SW_RESTORE As Integer = 9

    ''' <summary>
    ''' Every way this form closes passes through here, so the standby timer resumes whatever closed
    ''' it.
    ''' </summary>
    Private Sub frmClose_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        frmStanby.Timer1.Start()
        Me.Dispose()
    End Sub

    Private Sub frmClose_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Me.TopMost = True
        ' When touroku is False, frmStart is shown modally first, so the window enumeration waits
        ' until that dialog is closed.
        If touroku = False Then
            Call frmStart.ShowDialog()
        End If
        Dim FillWin As New EnumerateWindowsCallback(AddressOf EnumerateWindows) 'CallBack 
        sw = 0 '除外リストを読み直す
        ' EnumWindows hands each top-level window to EnumerateWindows, and WindowClose later works
        ' only from the rows present in ListView1.
        EnumWindows(FillWin, 0)
        ' A Tag of 2 closes every listed window, checked or not, as soon as the form loads.
        If Me.Tag = 2 Then
            Call WindowClose(2)
        End If
        If PanicType > 0 Then
            If My.Settings.svAppKidou Then
                Select Case PanicType
                    Case 1 'ミニコン
                        ' A toggle launches the application only while minicon is False; once a
                        ' toggle has flipped minicon to True, the next one skips the launch.
                        If minicon = False Then
                            Call OpenApp(Me)
                        End If
                    Case Else
                        Call OpenApp(Me)
                End Select
            End If
            ' PanicType becomes the CloseType: 1 toggles, 2 closes every listed window, and a
            ' larger value acts on no window but still takes the closing path at the end.
            Call WindowClose(PanicType)
        End If
    End Sub

    Private Sub WindowClose(ByVal CloseType As Byte)
        On Error GoTo ErrExit
        Dim IntHwnd As Integer
        Dim Item As ListViewItem
        Dim bolSWflg As Boolean
        bolSWflg = My.Settings.svSwapFlg
        For Each Item In ListView1.Items
            ' An item whose handle does not convert is skipped, so it raises no error (see ErrExit)
            ' and no other window gets its action.
            If Not Integer.TryParse(Item.SubItems(1).Text, IntHwnd) Then Continue For
            Select Case CloseType
                Case 0 '終了
                    If Item.Checked Then
                        Call ApplicationClose(IntHwnd)
                    End If
                Case 1 '最小化
                    ' With svSwapFlg each window flips by its own state: a minimized one is
                    ' restored and any other is minimized, so a mixed set stays mixed.
                    If bolSWflg = True Then
                        If (IsIconic(IntHwnd) <> 0) Then
                            ShowWindow(CType(IntHwnd, IntPtr), SW_RESTORE)
                        Else
                            ShowWindow(CType(IntHwnd, IntPtr), SW_MINIMIZE)
                        End If
                    Else
                        ' Otherwise, with svMouseKirikae, minicon sets one direction for all
                        ' windows: True restores only the minimized ones and False minimizes all
                        ' of them; without the setting every window is minimized.
                        If My.Settings.svMouseKirikae = True Then
                            If minicon = True Then
                                If (IsIconic(IntHwnd) <> 0) Then
                                    ShowWindow(CType(IntHwnd, IntPtr), SW_RESTORE)
                                End If
                            Else
                                ShowWindow(CType(IntHwnd, IntPtr), SW_MINIMIZE)
                            End If
                        Else
                            ShowWindow(CType(IntHwnd, IntPtr), SW_MINIMIZE)
                        End If
                    End If
                Case 2
                    Call ApplicationClose(IntHwnd)
            End Select
        Next
        ' minicon is flipped only after all windows are handled, so toggles alternate: False
        ' minimizes and leaves True, then True restores and leaves False.
        Select Case CloseType
            Case 1
                minicon = Not minicon
                Me.Close()
            Case Else
                ' Every type other than 1 ends by closing frmMain as well as this form.
                Me.Hide()
                System.Threading.Thread.Sleep(300)
                frmMain.Close()
                Me.Close()
        End Select
        Exit Sub
ErrExit:
        MsgBox(ErrorToString() & Err.ToString)
        ' After an error CloseType becomes 2, so Resume Next carries on with the remaining rows
        ' closing each of them, and the form ends by the closing path rather than the toggle.
        CloseType = 2
        Resume Next
    End Sub
    Private Sub ApplicationClose(ByVal intHwnd As Integer)
        On Error GoTo errWinEnd

        ' The window is minimized before the message is posted; PostMessage returns without
        ' waiting, so the window may still be open when this method returns.
        ShowWindow(CType(intHwnd, IntPtr), SW_MINIMIZE)
        ' svKyouseiFlg posts WM_QUIT, which ends the target's message loop, instead of WM_CLOSE,
        ' which the window receives as a close request it can answer.
        If My.Settings.svKyouseiFlg Then
            PostMessage(intHwnd, WM_QUIT, 0, 0)
        Else
            PostMessage(intHwnd, WM_CLOSE, 0, 0)
        End If
        Exit Sub
errWinEnd:
        MsgBox("アプリケーションを終了中エラーが発生しました。")
    End Sub

#Region "ツールボタン＆リスト"

    Private Sub ToolStrip1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStrip1.MouseMove
        ' Only a move with the left button down is a drag; a plain hover leaves the buttons alone.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Releasing the mouse capture and sending a caption-area button-down lets Windows drag
            ' the form as if its title bar were pressed.
            ReleaseCapture()
            SendMessage(CInt(Me.Handle), WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Tag 0 means collapsed: the button expands the form to the size saved by ResizeEnd,
        ' raising a height below 50 to 60, and makes the border sizable; Tag 1 collapses it back
        ' to MinimumSize with a fixed tool-window border.
        If ToolStripButton1.Tag = 0 Then
            Me.Height = My.Settings.svCloseH
            Me.Width = My.Settings.svCloseW
            If Me.Height < 50 Then
                Me.Height = 60
            End If
            ToolStripButton1.Tag = 1
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            ToolStripButton1.Tag = 0
            Me.Size = Me.MinimumSize
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmStanby.menuRecycled.Checked = True Then
            SHEmptyRecycleBin(CInt(Me.Handle), "", 7)
        End If

    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        ' ToolStripButton4 acts on the checked rows, so it is enabled only while at least one row
        ' is checked.
        If ListView1.CheckedItems.Count > 0 Then
            ToolStripButton4.Enabled = True
        Else
            ToolStripButton4.Enabled = False
        End If
    End Sub

    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then  '右クリック?
            ' memJogai reads SelectedItems(0), so the menu is attached only when a row is
            ' selected; otherwise an empty strip shows nothing on right-click.
            If ListView1.SelectedItems.Count > 0 Then
                ListView1.ContextMenuStrip = ContextMenuStrip1  '※ﾘｽﾄのContextMenuStripを変更
            Else
                ListView1.ContextMenuStrip = New ContextMenuStrip
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dragging over the list moves the form the same way as dragging the tool strip.
    ''' </summary>
    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(CInt(Me.Handle), WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

    Private Sub memJogai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles memJogai.Click
        On Error Resume Next
        Dim CntCut As Short
        ' The next free key number is kept under CUT: with CUT at 3, the title goes to J3 and CUT
        ' becomes 4.
        CntCut = CShort(GetINI("JOGAI", "CUT"))
        Call SetINI("JOGAI", "J" & CntCut, ListView1.SelectedItems.Item(0).SubItems(0).Text)
        Call SetINI("JOGAI", "CUT", CStr(CntCut + 1))

        MsgBox(ListView1.SelectedItems.Item(0).SubItems(0).Text & vbCrLf & "除外対象ﾘｽﾄに追加しました。!", CType(MsgBoxStyle.SystemModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MsgBoxStyle))

        ' The row is removed so that window is left out of any action taken later from this form.
        ListView1.SelectedItems.Item(0).Remove()
    End Sub

#End Region

    Private Sub frmClose_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' The saved size is what ToolStripButton1 restores when it expands the form.
        My.Settings.svCloseW = Me.Width
        My.Settings.svCloseH = Me.Height
        My.Settings.Save()
    End Sub

#Region "メニュー系"

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' WindowClose(0) closes only the checked windows and already closes frmMain and this form;
        ' the standby timer is started here as well.
        WindowClose(0)
        '終了タイマー停止
        frmMain.Timer2.Stop()
        frmMain.Close()
        frmStanby.Timer1.Start()
    End Sub

#End Region

#Region "ミニコン"

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Closes every listed window, whether or not it is checked.
        Call WindowClose(2)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next
        Dim Item As ListViewItem
        Dim IntHwnd As Integer
        For Each Item In ListView1.CheckedItems
            IntHwnd = CInt(Item.SubItems(1).Text)
            With frmMain

                ' frmMain stops being topmost so the raised window can come in front of it.
                .TopMost = False
                .TopLevel = True

                If (IsIconic(IntHwnd) <> 0) Then
                    ShowWindow(CType(IntHwnd, IntPtr), SW_RESTORE)
                    ' DoEvents lets queued messages run after the restore, before the window is
                    ' raised.
                    Application.DoEvents()
                End If

                ' The window is raised above others without changing its size or position.
                SetWindowPos(IntHwnd, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOOWNERZORDER Or SWP_NOSIZE Or SWP_NOMOVE)
                Call SetForegroundWindow(IntHwnd)

                TasukuBar(0)
            End With
        Next
        Me.Close()
    End Sub

#End Region

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'スタートメニューを表示
        SendMessage(CInt(Me.Handle), WM_SYSCOMMAND, SC_TASKLIST, 0)
        frmMain.TopMost = False
        TasukuBar(0)
    End Sub

End Class
