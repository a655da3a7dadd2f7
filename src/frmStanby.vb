' A standby panel polls the cursor on a timer and, when the pointer reaches the configured screen
' edge, the panel itself or its clock label, calls CloseSet to either show frmMain or briefly show
' and hide frmClose. initRt, run from Load, reads settings and INI values into shared globals
' (PanicType, PanicPos, the wallpaper list), checks registration, sizes the panel for its position
' type and sets up the tray icon through SetMenu. Me.Tag works as a latch: CloseSet sets it to 1
' after using frmClose, and a tick with the pointer elsewhere resets it to 0, so types 1 and 2
' fire once per visit. Holding Shift pauses triggering and lets the panel be dragged, and closing
' the form runs the shell clean-ups before the application exits.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Public Class frmStanby
    ''' <summary>
    ''' Primary screen width (X) and height (Y) in pixels, filled by initRt; Timer1_Tick tests the
    ''' pointer against them for the bottom and right edges.
    ''' </summary>
    Private dsp As Point
    ''' <summary>
    ''' Cursor position in screen coordinates, refreshed on every tick.
    ''' </summary>
    Private pos As Point

    Private Sub frmStanby_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        '画面の最前面に移動
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Either the menu check or the saved setting triggers each clean-up, and initRt copies the
    ''' settings into the checks, so a clean-up can run twice when both are set.
    ''' </summary>
    Private Sub frmStanby_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '終了処理
        '終了時の処理
        If menuRecentDel.Checked Then
            ' A null path asks the shell to clear the recent documents list.
            mdApi.SHAddToRecentDocs(SHARD_PATH, 0)
        End If
        If menuRecycled.Checked Then
            mdApi.SHEmptyRecycleBin(CInt(Me.Handle), "", 7)
        End If

        If My.MySettings.Default.svRecentFlg = True Then
            mdApi.SHAddToRecentDocs(SHARD_PATH, 0)
        End If
        If My.MySettings.Default.svGomiFlg Then
            mdApi.SHEmptyRecycleBin(CInt(Me.Handle), "", 7)
        End If

        NotifyIcon1.Visible = False
        'ここまで
        Application.Exit()
        Me.Dispose()
    End Sub

    Private Sub frmStanby_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Saving here, before FormClosed calls Application.Exit, keeps the settings changed during
        ' this session.
        My.MySettings.Default.Save()
    End Sub

    Private Sub frmStanby_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '待機パネル起動

        On Error Resume Next
        '二重起動防止
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MsgBox("既に起動中です。", MsgBoxStyle.Exclamation)
            ' End stops here: Application.Exit let Load go on, and its FormClosed ran the running
            ' one's exit clean-ups.
            End
        End If

        ' initRt must finish before Timer1 starts, because each tick reads PanicPos and dsp.
        Call initRt()

        '画面の最前面に移動
        Me.BringToFront()

        '起動時壁紙表示
        If My.MySettings.Default.svWallStartFlg Then
            '起動時壁紙表示にした場合ロックなし
            PanicType = 0
            ' PanicType 0 makes CloseSet show frmMain at once, so the wallpaper appears at startup
            ' without the frmClose path.
            Me.Tag = 0
            Call CloseSet()
        End If

        '待機パネル起動
        Timer1.Start()

        'タスクバー設定SW
        Call TasukuBar(1)
    End Sub

    Private Sub frmStanby_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        'シフトキーが押されたならば

        If My.Computer.Keyboard.ShiftKeyDown Then
            ' ReleaseCapture followed by WM_NCLBUTTONDOWN with HTCAPTION makes Windows treat the
            ' press as a title-bar press, so the borderless panel follows the mouse.
            ReleaseCapture()
            SendMessage(CInt(Me.Handle), WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub


    ''' <summary>
    ''' With Shift held the tick returns early, so dragging the panel never triggers. Every branch
    ''' either calls CloseSet or clears the Tag latch.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If My.Computer.Keyboard.ShiftKeyDown Then
            Exit Sub
        End If
        pos = Control.MousePosition
        Select Case PanicPos  '0=上 1=下 2=左 3=右 4=４カ所
            Case 0 '上
                If pos.Y <= 0 Then
                    Call CloseSet()
                Else
                    Me.Tag = 0
                End If
            Case 1
                ' dsp holds the primary screen size, so a 1080-pixel-high screen triggers at Y >=
                ' 1079, the last pixel row. initRt fills dsp for every position.
                If pos.Y >= dsp.Y - 1 Then
                    Call CloseSet()
                Else
                    Me.Tag = 0
                End If
            Case 2
                If pos.X <= 0 Then
                    Call CloseSet()
                Else
                    Me.Tag = 0
                End If
            Case 3
                If pos.X >= dsp.X - 1 Then
                    Call CloseSet()
                Else
                    Me.Tag = 0
                End If
            Case 4
                ' Any of the four edges counts, e.g. X = 0 on any row triggers.
                If pos.Y <= 0 Or pos.X <= 0 Or pos.X >= dsp.X - 1 Or pos.Y >= dsp.Y - 1 Then
                    Call CloseSet()
                Else
                    Me.Tag = 0
                End If
            Case 5 'マスコット
                ' The window under the cursor must be this form itself, so it only matches on the
                ' part of the panel not covered by a child control such as Label1.
                If WindowFromPoint(pos.X, pos.Y) = Me.Handle Then
                    Call CloseSet()
                Else
                    Me.Tag = 0
                End If
            Case 6 'クロック
                ' The clock text is refreshed only in this case, once per tick.
                Label1.Text = VB.Format(Now, "hh:mm:ss")
                If WindowFromPoint(pos.X, pos.Y) = Label1.Handle Then
                    Call CloseSet()
                Else
                    Me.Tag = 0
                End If
        End Select
    End Sub
    Private Sub TimePictur()
        Label1.Text = VB.Format(Now, "hh:mm:ss")


    End Sub
    ''' <summary>
    ''' Type 0 shows frmMain on every call with no latch; types 1 and 2 use frmClose only while Tag
    ''' is 0 and then set Tag to 1 until a tick sees the pointer away.
    ''' </summary>
    Private Sub CloseSet()
        On Error Resume Next
        Select Case PanicType
            Case 0 '壁紙なし
                frmMain.Show()


            Case 1, 2
                If Me.Tag = 0 Then
                    ' Show followed at once by Hide raises frmClose's load handling without
                    ' leaving it on screen.
                    frmClose.Show()
                    frmClose.Hide()
                    Me.Tag = 1
                End If
        End Select

    End Sub
   

    Private Sub menuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOption.Click
        'オプション設定
        frmOption.Show()
    End Sub
    Private Sub menuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuClose.Click
        NotifyIcon1.Visible = False
        ' Closing the panel runs its end processing (FormClosed), which then calls Application.Exit;
        ' Mono's Application.Exit alone raises no FormClosed.
        Me.Close()

    End Sub
    Private Sub Label1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'シフトキーが押されたならば

        If My.Computer.Keyboard.ShiftKeyDown Then
            ReleaseCapture()
            SendMessage(CInt(Me.Handle), WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub
    ''' <summary>
    ''' wpanictype indexes both arrays, so it must be 0 to 2; a larger value makes the indexing
    ''' fail, On Error Resume Next skips those lines, and PanicType still takes the bad value with
    ''' no item checked.
    ''' </summary>
    Private Sub SetMenu(ByVal wpanictype As Byte)
        On Error Resume Next
        Dim menu() As ToolStripMenuItem = {menuSelect0, menuSelect1, menuSelect2}
        Dim selectIcon() As Icon = {My.Resources.PanicType0, _
                My.Resources.PanicType1, My.Resources.PanicType2}
        For i As Byte = 0 To UBound(menu)
            menu(i).Checked = False
        Next
        menu(wpanictype).Checked = True
        PanicType = wpanictype

        With NotifyIcon1
            .Icon = selectIcon(PanicType)
            .Text = "PanicHoger"
            .ContextMenuStrip = mMenu
            .Visible = True
        End With

    End Sub

    Private Sub menuHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuHelp.Click
        'ヘルプ表示
        Dim HelpPath As String
        ' The help file is looked up in the current working directory, not in MyDir.
        HelpPath = System.IO.Directory.GetCurrentDirectory + "\"
        Help.ShowHelp(Me, HelpPath + "PanicHoger.chm")
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        If My.MySettings.Default.svClikIconChenge Then
            If e.Button = MouseButtons.Left Then
                ' Left clicks cycle the type 0, 1, 2, 0; for example PanicType 2 gives 3, which
                ' wraps to 0.
                Dim nextPanicType As Byte = PanicType + 1
                If nextPanicType > 2 Then nextPanicType = 0
                Call SetMenu(nextPanicType)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Shift plus mouse move over the clock label drags the whole form.
    ''' </summary>
    Private Sub Label1_MouseMove1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        'シフトキーが押されたならば

        If My.Computer.Keyboard.ShiftKeyDown Then
            ReleaseCapture()
            SendMessage(CInt(Me.Handle), WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub
    Friend Sub initRt()
        On Error Resume Next
        ' MyDir falls back to the current directory with a trailing backslash, because later paths
        ' are built by appending to it.
        If Not System.IO.Directory.Exists(MyDir) Then
            MyDir = System.IO.Directory.GetCurrentDirectory + "\"
        End If
        ' CUT holds the wallpaper count and WallMax is the last index, e.g. CUT = 3 gives WallMax
        ' = 2.
        WallMax = CInt(GetINI("WALL", "CUT") - 1)
        PanicPos = My.MySettings.Default.svPanicPos
        ' Filled before the licence dialog, during which Timer1 may already test a new edge.
        dsp.Y = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        dsp.X = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        PanicType = My.MySettings.Default.svPanicType
        clipflg = My.MySettings.Default.svClipCheck
        ' Mono saves a String setting still at its default as "" and reads "" back from then on;
        ' set once before any save, svWallSelectType is written as "0".
        My.MySettings.Default.svWallSelectType = My.MySettings.Default.svWallSelectType
        If My.MySettings.Default.svToukaFlg Then
            HoleType = 2
        Else
            HoleType = 1
        End If
        WallCount = 0
        WallFile = GetINI("WALL", "LIST" + CStr(WallCount))
        ' When the first listed wallpaper is missing, entry 0 is reset to Wall\Wall0.jpeg under
        ' MyDir, CUT is rewritten from WallMax + 1, and WallFile is read back from the INI.
        If System.IO.File.Exists(WallFile) = False Then
            'UPデーター対策
            WallFile = MyDir + "Wall\" + "Wall0.jpeg"
            SetINI("Wall", "CUT", CStr(WallMax + 1))
            SetINI("Wall", "LIST0", WallFile)
            WallFile = GetINI("WALL", "LIST" + CStr(WallCount))
        End If
        PassFlg = My.MySettings.Default.svPassFlg

        '登録情報関連
        Dim tok As String   'プロダクトキー
        Dim mi As String    'ライセンスID
        Dim reg As String   '登録チェック

        'プロダクトキーとライセンスキー取得
        tok = SerialKey()
        mi = LicenseKey(tok)
        'レジストリチェック
        reg = GetReg("License")
        ' The registry License value must equal the key derived from SerialKey; otherwise frmStart
        ' is shown modally and initRt waits until it closes.
        If reg = mi Then
            '登録済みならば
            touroku = True
        Else
            frmStart.ShowDialog()
        End If

        '待機パネルの位置チェック
        Dim screenHeight, screenWidth As Integer
        ' A saved position of (0,0) counts as unset: frmMain's label goes to the bottom right, as
        ' tall as the gap between screen height and working-area height, e.g. 1080 and 1040 give a
        ' 40-pixel label at Top 1040.
        If My.MySettings.Default.svLabelPos.X = 0 And My.MySettings.Default.svLabelPos.Y = 0 Then
            screenHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
            screenWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
            With frmMain.Label1
                .Height = screenHeight - SystemInformation.WorkingArea.Height
                .Top = screenHeight - .Height
                .Left = screenWidth - .Width
                My.MySettings.Default.svLabelPos = .Location
                My.MySettings.Default.svLabelSize = .Size
            End With
        End If

        menuRecentDel.Checked = My.MySettings.Default.svRecentFlg
        menuRecycled.Checked = My.MySettings.Default.svGomiFlg
        PanicType = My.MySettings.Default.svPanicType
        Call SetMenu(My.MySettings.Default.svPanicType)
        PanicPos = My.MySettings.Default.svPanicPos

        Me.BackgroundImage = Nothing
        ' Positions 0 to 4 keep the form's own size and no background image.
        Select Case PanicPos 'イベント条件設定
            Case 0, 1, 2, 3, 4 '00=上 01=下 02=左 03=右 04=４カ所
            Case 5 'マスコット
                Me.Label1.Visible = False
                If My.MySettings.Default.svMascotFile.Equals("PanicHoger") Then
                    Me.BackgroundImage = My.Resources.PanicHoger
                Else
                    ' Backslashes are swapped for the platform separator so the mascot path also
                    ' resolves outside Windows.
                    Me.BackgroundImage = Image.FromFile((MyDir + "Icon\" + My.MySettings.Default.svMascotFile).Replace("\", IO.Path.DirectorySeparatorChar))
                End If
                ' The form takes the image's size, so the case 5 hit test in Timer1_Tick covers
                ' the whole picture.
                Me.Size = New Drawing.Size(Me.BackgroundImage.Width, Me.BackgroundImage.Height)


            Case 6 'クロック表示
                With Label1
                    .Visible = True
                    Me.BackColor = Color.White
                    .ForeColor = My.MySettings.Default.svClokColor
                    .Font = My.MySettings.Default.svClokFont
                    ' The form is fitted to the label, so the clock fills the panel.
                    Me.Size = New Drawing.Size(.Width, .Height)
                End With

        End Select
        '待機パネルの種類により表示が変わる
        SetMenu(PanicType)


    End Sub

    Private Sub frmStanby_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '旧バージョンの設定を引き継ぐか？
        On Error GoTo L0

        ' A previous version with svVerjonChk True while the current value is still False marks
        ' the first start after an upgrade; the question is asked once, then the flag is set and
        ' saved. Any error, such as calling Equals when GetPreviousVersion returns Nothing, jumps
        ' to L0 and ends the handler silently.
        If My.MySettings.Default.GetPreviousVersion("svVerjonChk").Equals(True) Then
            If My.MySettings.Default.svVerjonChk.Equals(False) Then
                If MsgBox("バージョンアップされています。以前の設定を利用しますか？", vbYesNo + vbQuestion).Equals(MsgBoxResult.Yes) Then
                    My.MySettings.Default.Upgrade()
                    System.Windows.Forms.Application.DoEvents()
                End If
                My.MySettings.Default.svVerjonChk = True
                My.MySettings.Default.Save()
            End If
        End If
        Exit Sub
L0:

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
      
    End Sub
End Class
