<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStanby
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStanby))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuOption = New System.Windows.Forms.ToolStripMenuItem
        Me.menuEndsyori = New System.Windows.Forms.ToolStripMenuItem
        Me.menuRecentDel = New System.Windows.Forms.ToolStripMenuItem
        Me.menuRecycled = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.menuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mOption = New System.Windows.Forms.ToolStripMenuItem
        Me.WorkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ACLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mRecentDel = New System.Windows.Forms.ToolStripMenuItem
        Me.mRecycled = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mClose = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.menuSelect0 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSelect1 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSelect2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'mMenu
        '
        Me.mMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuOption, Me.menuEndsyori, Me.menuHelp, Me.menuClose})
        Me.mMenu.Name = "ContextMenuStrip1"
        Me.mMenu.Size = New System.Drawing.Size(153, 114)
        '
        'menuOption
        '
        Me.menuOption.Image = CType(resources.GetObject("menuOption.Image"), System.Drawing.Image)
        Me.menuOption.Name = "menuOption"
        Me.menuOption.Size = New System.Drawing.Size(152, 22)
        Me.menuOption.Text = "設定"
        '
        'menuEndsyori
        '
        Me.menuEndsyori.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuRecentDel, Me.menuRecycled})
        Me.menuEndsyori.Name = "menuEndsyori"
        Me.menuEndsyori.Size = New System.Drawing.Size(152, 22)
        Me.menuEndsyori.Text = "終了時の処理"
        '
        'menuRecentDel
        '
        Me.menuRecentDel.CheckOnClick = True
        Me.menuRecentDel.Image = CType(resources.GetObject("menuRecentDel.Image"), System.Drawing.Image)
        Me.menuRecentDel.Name = "menuRecentDel"
        Me.menuRecentDel.Size = New System.Drawing.Size(232, 22)
        Me.menuRecentDel.Text = "最近使ったファイルのクリア"
        '
        'menuRecycled
        '
        Me.menuRecycled.CheckOnClick = True
        Me.menuRecycled.Image = CType(resources.GetObject("menuRecycled.Image"), System.Drawing.Image)
        Me.menuRecycled.Name = "menuRecycled"
        Me.menuRecycled.Size = New System.Drawing.Size(232, 22)
        Me.menuRecycled.Text = "ごみ箱を空にする"
        '
        'menuHelp
        '
        Me.menuHelp.Image = CType(resources.GetObject("menuHelp.Image"), System.Drawing.Image)
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(152, 22)
        Me.menuHelp.Text = "ヘルプ"
        '
        'menuClose
        '
        Me.menuClose.Image = CType(resources.GetObject("menuClose.Image"), System.Drawing.Image)
        Me.menuClose.Name = "menuClose"
        Me.menuClose.Size = New System.Drawing.Size(152, 22)
        Me.menuClose.Text = "終了"
        '
        'mOption
        '
        Me.mOption.Name = "mOption"
        Me.mOption.Size = New System.Drawing.Size(32, 19)
        Me.mOption.Text = "オプション"
        '
        'WorkToolStripMenuItem
        '
        Me.WorkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoneToolStripMenuItem, Me.MinToolStripMenuItem, Me.ACLToolStripMenuItem})
        Me.WorkToolStripMenuItem.Name = "WorkToolStripMenuItem"
        Me.WorkToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.WorkToolStripMenuItem.Text = "work"
        '
        'NoneToolStripMenuItem
        '
        Me.NoneToolStripMenuItem.Name = "NoneToolStripMenuItem"
        Me.NoneToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.NoneToolStripMenuItem.Text = "none"
        '
        'MinToolStripMenuItem
        '
        Me.MinToolStripMenuItem.Name = "MinToolStripMenuItem"
        Me.MinToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.MinToolStripMenuItem.Text = "min"
        '
        'ACLToolStripMenuItem
        '
        Me.ACLToolStripMenuItem.Name = "ACLToolStripMenuItem"
        Me.ACLToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.ACLToolStripMenuItem.Text = "ACL"
        '
        'mRecentDel
        '
        Me.mRecentDel.Name = "mRecentDel"
        Me.mRecentDel.Size = New System.Drawing.Size(32, 19)
        Me.mRecentDel.Text = "ゴミ箱空にする"
        '
        'mRecycled
        '
        Me.mRecycled.Name = "mRecycled"
        Me.mRecycled.Size = New System.Drawing.Size(32, 19)
        Me.mRecycled.Text = "最近使った"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        'mClose
        '
        Me.mClose.Name = "mClose"
        Me.mClose.Size = New System.Drawing.Size(32, 19)
        Me.mClose.Text = "終了"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.CausesValidation = False
        Me.Label1.Location = New System.Drawing.Point(36, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Clok"
        Me.Label1.Visible = False
        '
        'menuSelect0
        '
        Me.menuSelect0.CheckOnClick = True
        Me.menuSelect0.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.menuSelect0.Name = "menuSelect0"
        Me.menuSelect0.ShowShortcutKeys = False
        Me.menuSelect0.Size = New System.Drawing.Size(152, 22)
        Me.menuSelect0.Text = "壁紙で隠す"
        '
        'menuSelect1
        '
        Me.menuSelect1.CheckOnClick = True
        Me.menuSelect1.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.menuSelect1.Name = "menuSelect1"
        Me.menuSelect1.Size = New System.Drawing.Size(152, 22)
        Me.menuSelect1.Text = "最小化する"
        '
        'menuSelect2
        '
        Me.menuSelect2.CheckOnClick = True
        Me.menuSelect2.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.menuSelect2.Name = "menuSelect2"
        Me.menuSelect2.Size = New System.Drawing.Size(152, 22)
        Me.menuSelect2.Text = "一括終了する"
        '
        'frmStanby
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.PanicHoger
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(75, 33)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "svStanbyPos", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.svStanbyPos
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStanby"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Tag = "0"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.mMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WorkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mRecentDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mRecycled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents menuSelect0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSelect1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSelect2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuEndsyori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRecentDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuRecycled As System.Windows.Forms.ToolStripMenuItem
End Class
