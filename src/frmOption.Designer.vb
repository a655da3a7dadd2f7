<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOption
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
        Me.JogaiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ADV = New System.Windows.Forms.Button
        Me.CAN = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PanicTypeGroup = New System.Windows.Forms.GroupBox
        Me.MouseKirikae = New System.Windows.Forms.CheckBox
        Me.swapFlg = New System.Windows.Forms.CheckBox
        Me.PanicType2 = New System.Windows.Forms.RadioButton
        Me.PanicType1 = New System.Windows.Forms.RadioButton
        Me.PanicType0 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.AppKidou = New System.Windows.Forms.CheckBox
        Me.SansyouBT = New System.Windows.Forms.Button
        Me.OpenAppName = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.JogaiDel = New System.Windows.Forms.Button
        Me.JogaiList = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MojiBT = New System.Windows.Forms.Button
        Me.MascotFile = New System.Windows.Forms.ComboBox
        Me.PanicPostion = New System.Windows.Forms.ComboBox
        Me.Clok = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.WallSelectGroup = New System.Windows.Forms.GroupBox
        Me.WallRudm = New System.Windows.Forms.RadioButton
        Me.WallSelect = New System.Windows.Forms.RadioButton
        Me.WallSet = New System.Windows.Forms.RadioButton
        Me.DelBT = New System.Windows.Forms.Button
        Me.DownBT = New System.Windows.Forms.Button
        Me.UpBT = New System.Windows.Forms.Button
        Me.imgSaveBT = New System.Windows.Forms.Button
        Me.WallList = New System.Windows.Forms.ListBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.KouseiFlg = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.IconSearch = New System.Windows.Forms.Button
        Me.ClikIconChenge = New System.Windows.Forms.CheckBox
        Me.MiutFlg = New System.Windows.Forms.CheckBox
        Me.GomiFlg = New System.Windows.Forms.CheckBox
        Me.RecentFlg = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ClipCheck = New System.Windows.Forms.CheckBox
        Me.ToukaFlg = New System.Windows.Forms.CheckBox
        Me.WallClickCheng = New System.Windows.Forms.CheckBox
        Me.WallStart = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckDsp = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkPassWord = New System.Windows.Forms.MaskedTextBox
        Me.newPassWord = New System.Windows.Forms.MaskedTextBox
        Me.OldPassWord = New System.Windows.Forms.MaskedTextBox
        Me.PassSetFlg = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.LabelLicense = New System.Windows.Forms.Label
        Me.LicenseSaveBT = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LabelExplanation = New System.Windows.Forms.Label
        Me.LabelCopyright = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.LabelProductName = New System.Windows.Forms.Label
        Me.JogaiMenu.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanicTypeGroup.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.WallSelectGroup.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JogaiMenu
        '
        Me.JogaiMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.削除ToolStripMenuItem})
        Me.JogaiMenu.Name = "JogaiMenu"
        Me.JogaiMenu.Size = New System.Drawing.Size(162, 28)
        Me.JogaiMenu.Text = "削除"
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Size = New System.Drawing.Size(161, 24)
        Me.削除ToolStripMenuItem.Text = "リストから消去"
        '
        'ADV
        '
        Me.ADV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ADV.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ADV.Location = New System.Drawing.Point(412, 476)
        Me.ADV.Margin = New System.Windows.Forms.Padding(4)
        Me.ADV.Name = "ADV"
        Me.ADV.Size = New System.Drawing.Size(93, 35)
        Me.ADV.TabIndex = 1
        Me.ADV.Text = "ＯＫ"
        '
        'CAN
        '
        Me.CAN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CAN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CAN.Location = New System.Drawing.Point(508, 476)
        Me.CAN.Margin = New System.Windows.Forms.Padding(4)
        Me.CAN.Name = "CAN"
        Me.CAN.Size = New System.Drawing.Size(93, 35)
        Me.CAN.TabIndex = 2
        Me.CAN.Text = "ｷｬﾝｾﾙ"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Title = "起動するアプリケーションを指定して下さい。"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.DataBindings.Add(New System.Windows.Forms.Binding("TabIndex", My.MySettings.Default, "svTabIndex", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TabControl1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(12, 6)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(599, 462)
        Me.TabControl1.TabIndex = My.MySettings.Default.svTabIndex
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PanicTypeGroup)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(591, 426)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "パニック時"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PanicTypeGroup
        '
        Me.PanicTypeGroup.Controls.Add(Me.MouseKirikae)
        Me.PanicTypeGroup.Controls.Add(Me.swapFlg)
        Me.PanicTypeGroup.Controls.Add(Me.PanicType2)
        Me.PanicTypeGroup.Controls.Add(Me.PanicType1)
        Me.PanicTypeGroup.Controls.Add(Me.PanicType0)
        Me.PanicTypeGroup.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PanicTypeGroup.Location = New System.Drawing.Point(25, 99)
        Me.PanicTypeGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanicTypeGroup.Name = "PanicTypeGroup"
        Me.PanicTypeGroup.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanicTypeGroup.Size = New System.Drawing.Size(537, 148)
        Me.PanicTypeGroup.TabIndex = 4
        Me.PanicTypeGroup.TabStop = False
        Me.PanicTypeGroup.Text = "起動方法"
        '
        'MouseKirikae
        '
        Me.MouseKirikae.AutoSize = True
        Me.MouseKirikae.Checked = My.MySettings.Default.svMouseKirikae
        Me.MouseKirikae.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MouseKirikae.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svMouseKirikae", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MouseKirikae.Location = New System.Drawing.Point(41, 75)
        Me.MouseKirikae.Margin = New System.Windows.Forms.Padding(4)
        Me.MouseKirikae.Name = "MouseKirikae"
        Me.MouseKirikae.Size = New System.Drawing.Size(152, 27)
        Me.MouseKirikae.TabIndex = 4
        Me.MouseKirikae.Text = "マウスで元に戻す"
        Me.MouseKirikae.UseVisualStyleBackColor = True
        '
        'swapFlg
        '
        Me.swapFlg.AutoSize = True
        Me.swapFlg.Checked = My.MySettings.Default.svSwapFlg
        Me.swapFlg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svSwapFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.swapFlg.Location = New System.Drawing.Point(222, 75)
        Me.swapFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.swapFlg.Name = "swapFlg"
        Me.swapFlg.Size = New System.Drawing.Size(299, 27)
        Me.swapFlg.TabIndex = 3
        Me.swapFlg.Text = "最小化されているｱﾌﾟﾘｹｰｼｮﾝは表示する"
        Me.swapFlg.UseVisualStyleBackColor = True
        '
        'PanicType2
        '
        Me.PanicType2.AutoSize = True
        Me.PanicType2.Location = New System.Drawing.Point(19, 106)
        Me.PanicType2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanicType2.Name = "PanicType2"
        Me.PanicType2.Size = New System.Drawing.Size(253, 27)
        Me.PanicType2.TabIndex = 2
        Me.PanicType2.Text = "全てのｱﾌﾟﾘｹｰｼｮﾝを一括終了する"
        Me.PanicType2.UseVisualStyleBackColor = True
        '
        'PanicType1
        '
        Me.PanicType1.AutoSize = True
        Me.PanicType1.Location = New System.Drawing.Point(19, 52)
        Me.PanicType1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanicType1.Name = "PanicType1"
        Me.PanicType1.Size = New System.Drawing.Size(106, 27)
        Me.PanicType1.TabIndex = 1
        Me.PanicType1.Text = "最小化する"
        Me.PanicType1.UseVisualStyleBackColor = True
        '
        'PanicType0
        '
        Me.PanicType0.AutoSize = True
        Me.PanicType0.Location = New System.Drawing.Point(19, 24)
        Me.PanicType0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanicType0.Name = "PanicType0"
        Me.PanicType0.Size = New System.Drawing.Size(150, 27)
        Me.PanicType0.TabIndex = 0
        Me.PanicType0.Tag = ""
        Me.PanicType0.Text = "壁紙で隠す(既定)"
        Me.PanicType0.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.AppKidou)
        Me.GroupBox4.Controls.Add(Me.SansyouBT)
        Me.GroupBox4.Controls.Add(Me.OpenAppName)
        Me.GroupBox4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(25, 331)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(537, 80)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "実行するアプリケーション"
        '
        'AppKidou
        '
        Me.AppKidou.AutoSize = True
        Me.AppKidou.Checked = My.MySettings.Default.svAppKidou
        Me.AppKidou.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svAppKidou", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AppKidou.Location = New System.Drawing.Point(15, 54)
        Me.AppKidou.Margin = New System.Windows.Forms.Padding(4)
        Me.AppKidou.Name = "AppKidou"
        Me.AppKidou.Size = New System.Drawing.Size(182, 27)
        Me.AppKidou.TabIndex = 2
        Me.AppKidou.Text = "起動と同時に実行する"
        Me.AppKidou.UseVisualStyleBackColor = True
        '
        'SansyouBT
        '
        Me.SansyouBT.Location = New System.Drawing.Point(461, 20)
        Me.SansyouBT.Margin = New System.Windows.Forms.Padding(4)
        Me.SansyouBT.Name = "SansyouBT"
        Me.SansyouBT.Size = New System.Drawing.Size(61, 32)
        Me.SansyouBT.TabIndex = 1
        Me.SansyouBT.Text = "参照"
        '
        'OpenAppName
        '
        Me.OpenAppName.AllowDrop = True
        Me.OpenAppName.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "svOpenAppName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OpenAppName.Location = New System.Drawing.Point(13, 21)
        Me.OpenAppName.Margin = New System.Windows.Forms.Padding(4)
        Me.OpenAppName.Name = "OpenAppName"
        Me.OpenAppName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpenAppName.Size = New System.Drawing.Size(440, 30)
        Me.OpenAppName.TabIndex = 0
        Me.OpenAppName.Text = My.MySettings.Default.svOpenAppName
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.JogaiDel)
        Me.GroupBox3.Controls.Add(Me.JogaiList)
        Me.GroupBox3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(25, 261)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(537, 62)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "除外するアプリケーション"
        '
        'JogaiDel
        '
        Me.JogaiDel.Location = New System.Drawing.Point(460, 22)
        Me.JogaiDel.Margin = New System.Windows.Forms.Padding(4)
        Me.JogaiDel.Name = "JogaiDel"
        Me.JogaiDel.Size = New System.Drawing.Size(61, 32)
        Me.JogaiDel.TabIndex = 4
        Me.JogaiDel.Text = "削除"
        Me.JogaiDel.UseVisualStyleBackColor = True
        '
        'JogaiList
        '
        Me.JogaiList.FormattingEnabled = True
        Me.JogaiList.Location = New System.Drawing.Point(13, 24)
        Me.JogaiList.Margin = New System.Windows.Forms.Padding(4)
        Me.JogaiList.Name = "JogaiList"
        Me.JogaiList.Size = New System.Drawing.Size(440, 31)
        Me.JogaiList.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.MojiBT)
        Me.GroupBox1.Controls.Add(Me.MascotFile)
        Me.GroupBox1.Controls.Add(Me.PanicPostion)
        Me.GroupBox1.Controls.Add(Me.Clok)
        Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(25, 12)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(537, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "パニックが起動する位置"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(456, 15)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(69, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'MojiBT
        '
        Me.MojiBT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MojiBT.Location = New System.Drawing.Point(104, 31)
        Me.MojiBT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MojiBT.Name = "MojiBT"
        Me.MojiBT.Size = New System.Drawing.Size(55, 32)
        Me.MojiBT.TabIndex = 3
        Me.MojiBT.Text = "設定"
        Me.MojiBT.UseVisualStyleBackColor = True
        '
        'MascotFile
        '
        Me.MascotFile.AllowDrop = True
        Me.MascotFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "svMascotFile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MascotFile.FormattingEnabled = True
        Me.MascotFile.Location = New System.Drawing.Point(104, 31)
        Me.MascotFile.Margin = New System.Windows.Forms.Padding(4)
        Me.MascotFile.Name = "MascotFile"
        Me.MascotFile.Size = New System.Drawing.Size(229, 31)
        Me.MascotFile.TabIndex = 1
        Me.MascotFile.Text = My.MySettings.Default.svMascotFile
        '
        'PanicPostion
        '
        Me.PanicPostion.FormattingEnabled = True
        Me.PanicPostion.Items.AddRange(New Object() {"上面", "下面", "左面", "右面", "全面", "画像", "時計"})
        Me.PanicPostion.Location = New System.Drawing.Point(15, 31)
        Me.PanicPostion.Margin = New System.Windows.Forms.Padding(4)
        Me.PanicPostion.Name = "PanicPostion"
        Me.PanicPostion.Size = New System.Drawing.Size(80, 31)
        Me.PanicPostion.TabIndex = 0
        Me.PanicPostion.Tag = CType(0, Byte)
        '
        'Clok
        '
        Me.Clok.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "svClokFont", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Clok.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "svClokColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Clok.DataBindings.Add(New System.Windows.Forms.Binding("FlatStyle", My.MySettings.Default, "svClokfontStyle", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Clok.FlatStyle = My.MySettings.Default.svClokfontStyle
        Me.Clok.Font = My.MySettings.Default.svClokFont
        Me.Clok.ForeColor = My.MySettings.Default.svClokColor
        Me.Clok.Location = New System.Drawing.Point(183, 16)
        Me.Clok.Name = "Clok"
        Me.Clok.Size = New System.Drawing.Size(304, 50)
        Me.Clok.TabIndex = 5
        Me.Clok.Text = "00:00:00"
        Me.Clok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.WallSelectGroup)
        Me.TabPage2.Controls.Add(Me.DelBT)
        Me.TabPage2.Controls.Add(Me.DownBT)
        Me.TabPage2.Controls.Add(Me.UpBT)
        Me.TabPage2.Controls.Add(Me.imgSaveBT)
        Me.TabPage2.Controls.Add(Me.WallList)
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(591, 426)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "　壁　紙"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'WallSelectGroup
        '
        Me.WallSelectGroup.Controls.Add(Me.WallRudm)
        Me.WallSelectGroup.Controls.Add(Me.WallSelect)
        Me.WallSelectGroup.Controls.Add(Me.WallSet)
        Me.WallSelectGroup.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WallSelectGroup.Location = New System.Drawing.Point(36, 22)
        Me.WallSelectGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.WallSelectGroup.Name = "WallSelectGroup"
        Me.WallSelectGroup.Padding = New System.Windows.Forms.Padding(4)
        Me.WallSelectGroup.Size = New System.Drawing.Size(513, 52)
        Me.WallSelectGroup.TabIndex = 5
        Me.WallSelectGroup.TabStop = False
        Me.WallSelectGroup.Text = "リストから"
        '
        'WallRudm
        '
        Me.WallRudm.AutoSize = True
        Me.WallRudm.Location = New System.Drawing.Point(344, 24)
        Me.WallRudm.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.WallRudm.Name = "WallRudm"
        Me.WallRudm.Size = New System.Drawing.Size(136, 27)
        Me.WallRudm.TabIndex = 2
        Me.WallRudm.TabStop = True
        Me.WallRudm.Text = "ランダムに表示"
        Me.WallRudm.UseVisualStyleBackColor = True
        '
        'WallSelect
        '
        Me.WallSelect.AutoSize = True
        Me.WallSelect.Location = New System.Drawing.Point(180, 24)
        Me.WallSelect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.WallSelect.Name = "WallSelect"
        Me.WallSelect.Size = New System.Drawing.Size(106, 27)
        Me.WallSelect.TabIndex = 1
        Me.WallSelect.TabStop = True
        Me.WallSelect.Text = "順番に表示"
        Me.WallSelect.UseVisualStyleBackColor = True
        '
        'WallSet
        '
        Me.WallSet.AutoSize = True
        Me.WallSet.Location = New System.Drawing.Point(25, 22)
        Me.WallSet.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.WallSet.Name = "WallSet"
        Me.WallSet.Size = New System.Drawing.Size(91, 27)
        Me.WallSet.TabIndex = 0
        Me.WallSet.TabStop = True
        Me.WallSet.Text = "指定する"
        Me.WallSet.UseVisualStyleBackColor = True
        '
        'DelBT
        '
        Me.DelBT.Enabled = False
        Me.DelBT.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DelBT.Location = New System.Drawing.Point(420, 84)
        Me.DelBT.Margin = New System.Windows.Forms.Padding(4)
        Me.DelBT.Name = "DelBT"
        Me.DelBT.Size = New System.Drawing.Size(129, 34)
        Me.DelBT.TabIndex = 4
        Me.DelBT.Text = "削除"
        '
        'DownBT
        '
        Me.DownBT.Enabled = False
        Me.DownBT.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DownBT.Location = New System.Drawing.Point(292, 84)
        Me.DownBT.Margin = New System.Windows.Forms.Padding(4)
        Me.DownBT.Name = "DownBT"
        Me.DownBT.Size = New System.Drawing.Size(129, 34)
        Me.DownBT.TabIndex = 3
        Me.DownBT.Text = "↓下へ"
        '
        'UpBT
        '
        Me.UpBT.Enabled = False
        Me.UpBT.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UpBT.Location = New System.Drawing.Point(164, 84)
        Me.UpBT.Margin = New System.Windows.Forms.Padding(4)
        Me.UpBT.Name = "UpBT"
        Me.UpBT.Size = New System.Drawing.Size(129, 34)
        Me.UpBT.TabIndex = 2
        Me.UpBT.Text = "↑上へ"
        '
        'imgSaveBT
        '
        Me.imgSaveBT.Enabled = False
        Me.imgSaveBT.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.imgSaveBT.Location = New System.Drawing.Point(36, 84)
        Me.imgSaveBT.Margin = New System.Windows.Forms.Padding(4)
        Me.imgSaveBT.Name = "imgSaveBT"
        Me.imgSaveBT.Size = New System.Drawing.Size(129, 34)
        Me.imgSaveBT.TabIndex = 1
        Me.imgSaveBT.Text = "保存"
        '
        'WallList
        '
        Me.WallList.AllowDrop = True
        Me.WallList.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WallList.FormattingEnabled = True
        Me.WallList.HorizontalScrollbar = True
        Me.WallList.ItemHeight = 23
        Me.WallList.Location = New System.Drawing.Point(36, 125)
        Me.WallList.Margin = New System.Windows.Forms.Padding(4)
        Me.WallList.Name = "WallList"
        Me.WallList.Size = New System.Drawing.Size(512, 280)
        Me.WallList.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.KouseiFlg)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.IconSearch)
        Me.TabPage3.Controls.Add(Me.ClikIconChenge)
        Me.TabPage3.Controls.Add(Me.MiutFlg)
        Me.TabPage3.Controls.Add(Me.GomiFlg)
        Me.TabPage3.Controls.Add(Me.RecentFlg)
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 32)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(591, 426)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "　全　般"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'KouseiFlg
        '
        Me.KouseiFlg.AutoSize = True
        Me.KouseiFlg.Checked = My.MySettings.Default.svKyouseiFlg
        Me.KouseiFlg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svKyouseiFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.KouseiFlg.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KouseiFlg.Location = New System.Drawing.Point(41, 232)
        Me.KouseiFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.KouseiFlg.Name = "KouseiFlg"
        Me.KouseiFlg.Size = New System.Drawing.Size(257, 27)
        Me.KouseiFlg.TabIndex = 6
        Me.KouseiFlg.Text = "アプリケーションを強制終了する"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(395, 344)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(157, 36)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "透過設定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'IconSearch
        '
        Me.IconSearch.Location = New System.Drawing.Point(41, 344)
        Me.IconSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.IconSearch.Name = "IconSearch"
        Me.IconSearch.Size = New System.Drawing.Size(181, 36)
        Me.IconSearch.TabIndex = 20
        Me.IconSearch.Text = "アイコン・時計探して"
        Me.IconSearch.UseVisualStyleBackColor = True
        '
        'ClikIconChenge
        '
        Me.ClikIconChenge.AutoSize = True
        Me.ClikIconChenge.Checked = My.MySettings.Default.svClikIconChenge
        Me.ClikIconChenge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ClikIconChenge.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svClikIconChenge", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ClikIconChenge.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ClikIconChenge.Location = New System.Drawing.Point(41, 204)
        Me.ClikIconChenge.Margin = New System.Windows.Forms.Padding(4)
        Me.ClikIconChenge.Name = "ClikIconChenge"
        Me.ClikIconChenge.Size = New System.Drawing.Size(317, 27)
        Me.ClikIconChenge.TabIndex = 13
        Me.ClikIconChenge.Text = "アイコンをクリックで起動方法を変更する"
        '
        'MiutFlg
        '
        Me.MiutFlg.AutoSize = True
        Me.MiutFlg.Checked = My.MySettings.Default.svMiutFlg
        Me.MiutFlg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svMiutFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MiutFlg.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MiutFlg.Location = New System.Drawing.Point(437, 232)
        Me.MiutFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.MiutFlg.Name = "MiutFlg"
        Me.MiutFlg.Size = New System.Drawing.Size(92, 27)
        Me.MiutFlg.TabIndex = 7
        Me.MiutFlg.Text = "音を消す"
        Me.MiutFlg.Visible = False
        '
        'GomiFlg
        '
        Me.GomiFlg.AutoSize = True
        Me.GomiFlg.Checked = My.MySettings.Default.svGomiFlg
        Me.GomiFlg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svGomiFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.GomiFlg.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GomiFlg.Location = New System.Drawing.Point(41, 175)
        Me.GomiFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.GomiFlg.Name = "GomiFlg"
        Me.GomiFlg.Size = New System.Drawing.Size(212, 27)
        Me.GomiFlg.TabIndex = 4
        Me.GomiFlg.Text = "ゴミ箱を空にして終了する"
        '
        'RecentFlg
        '
        Me.RecentFlg.AutoSize = True
        Me.RecentFlg.Checked = My.MySettings.Default.svRecentFlg
        Me.RecentFlg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svRecentFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RecentFlg.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RecentFlg.Location = New System.Drawing.Point(41, 146)
        Me.RecentFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.RecentFlg.Name = "RecentFlg"
        Me.RecentFlg.Size = New System.Drawing.Size(397, 27)
        Me.RecentFlg.TabIndex = 3
        Me.RecentFlg.Text = "最近使ったファイルを削除して終了する(XP Vistのみ)"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ClipCheck)
        Me.Panel2.Controls.Add(Me.ToukaFlg)
        Me.Panel2.Controls.Add(Me.WallClickCheng)
        Me.Panel2.Controls.Add(Me.WallStart)
        Me.Panel2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(28, 24)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(536, 118)
        Me.Panel2.TabIndex = 15
        '
        'ClipCheck
        '
        Me.ClipCheck.AutoSize = True
        Me.ClipCheck.Checked = My.MySettings.Default.svClipCheck
        Me.ClipCheck.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svClipCheck", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ClipCheck.Location = New System.Drawing.Point(13, 94)
        Me.ClipCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.ClipCheck.Name = "ClipCheck"
        Me.ClipCheck.Size = New System.Drawing.Size(212, 27)
        Me.ClipCheck.TabIndex = 18
        Me.ClipCheck.Text = "クリップボードを使用する"
        '
        'ToukaFlg
        '
        Me.ToukaFlg.AutoSize = True
        Me.ToukaFlg.Checked = My.MySettings.Default.svToukaFlg
        Me.ToukaFlg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svToukaFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ToukaFlg.Location = New System.Drawing.Point(13, 65)
        Me.ToukaFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.ToukaFlg.Name = "ToukaFlg"
        Me.ToukaFlg.Size = New System.Drawing.Size(197, 27)
        Me.ToukaFlg.TabIndex = 17
        Me.ToukaFlg.Text = "背景の透過を四角にする"
        '
        'WallClickCheng
        '
        Me.WallClickCheng.AutoSize = True
        Me.WallClickCheng.Checked = My.MySettings.Default.svWallClickChengeFlg
        Me.WallClickCheng.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svWallClickChengeFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.WallClickCheng.Location = New System.Drawing.Point(13, 36)
        Me.WallClickCheng.Margin = New System.Windows.Forms.Padding(4)
        Me.WallClickCheng.Name = "WallClickCheng"
        Me.WallClickCheng.Size = New System.Drawing.Size(212, 27)
        Me.WallClickCheng.TabIndex = 16
        Me.WallClickCheng.Text = "クリックで壁紙を変更する"
        '
        'WallStart
        '
        Me.WallStart.AutoSize = True
        Me.WallStart.Checked = My.MySettings.Default.svWallStartFlg
        Me.WallStart.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svWallStartFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.WallStart.Location = New System.Drawing.Point(13, 8)
        Me.WallStart.Margin = New System.Windows.Forms.Padding(4)
        Me.WallStart.Name = "WallStart"
        Me.WallStart.Size = New System.Drawing.Size(242, 27)
        Me.WallStart.TabIndex = 15
        Me.WallStart.Text = "起動時に壁紙からスタートする"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Controls.Add(Me.PassSetFlg)
        Me.TabPage4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 32)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(591, 426)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "パスワード"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckDsp)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkPassWord)
        Me.Panel1.Controls.Add(Me.newPassWord)
        Me.Panel1.Controls.Add(Me.OldPassWord)
        Me.Panel1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(63, 50)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(493, 229)
        Me.Panel1.TabIndex = 20
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = My.MySettings.Default.svPassCountOut
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svPassCountOut", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.Location = New System.Drawing.Point(11, 106)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(408, 29)
        Me.CheckBox1.TabIndex = 19
        Me.CheckBox1.Text = "３回一致しない時はアプリケーションを終了する"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckDsp
        '
        Me.CheckDsp.AutoSize = True
        Me.CheckDsp.Location = New System.Drawing.Point(332, 42)
        Me.CheckDsp.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckDsp.Name = "CheckDsp"
        Me.CheckDsp.Size = New System.Drawing.Size(136, 29)
        Me.CheckDsp.TabIndex = 18
        Me.CheckDsp.Text = "見ながら入力"
        Me.CheckDsp.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(137, 159)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(165, 41)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "ﾊﾟｽﾜｰﾄﾞの保存"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 74)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 25)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "確認"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 25)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "新パスワード"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 25)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "現パスワード"
        '
        'chkPassWord
        '
        Me.chkPassWord.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPassWord.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.chkPassWord.Location = New System.Drawing.Point(131, 70)
        Me.chkPassWord.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPassWord.Name = "chkPassWord"
        Me.chkPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.chkPassWord.Size = New System.Drawing.Size(181, 24)
        Me.chkPassWord.TabIndex = 12
        '
        'newPassWord
        '
        Me.newPassWord.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.newPassWord.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.newPassWord.Location = New System.Drawing.Point(131, 39)
        Me.newPassWord.Margin = New System.Windows.Forms.Padding(4)
        Me.newPassWord.Name = "newPassWord"
        Me.newPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.newPassWord.Size = New System.Drawing.Size(181, 24)
        Me.newPassWord.TabIndex = 11
        '
        'OldPassWord
        '
        Me.OldPassWord.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OldPassWord.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.OldPassWord.Location = New System.Drawing.Point(131, 8)
        Me.OldPassWord.Margin = New System.Windows.Forms.Padding(4)
        Me.OldPassWord.Name = "OldPassWord"
        Me.OldPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.OldPassWord.Size = New System.Drawing.Size(181, 24)
        Me.OldPassWord.TabIndex = 10
        '
        'PassSetFlg
        '
        Me.PassSetFlg.AutoSize = True
        Me.PassSetFlg.Checked = My.MySettings.Default.svPassFlg
        Me.PassSetFlg.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "svPassFlg", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PassSetFlg.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PassSetFlg.Location = New System.Drawing.Point(41, 25)
        Me.PassSetFlg.Margin = New System.Windows.Forms.Padding(4)
        Me.PassSetFlg.Name = "PassSetFlg"
        Me.PassSetFlg.Size = New System.Drawing.Size(204, 29)
        Me.PassSetFlg.TabIndex = 2
        Me.PassSetFlg.Text = "パスワードを設定する"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.LabelLicense)
        Me.TabPage5.Controls.Add(Me.LicenseSaveBT)
        Me.TabPage5.Controls.Add(Me.PictureBox2)
        Me.TabPage5.Controls.Add(Me.LabelExplanation)
        Me.TabPage5.Controls.Add(Me.LabelCopyright)
        Me.TabPage5.Controls.Add(Me.LabelVersion)
        Me.TabPage5.Controls.Add(Me.LabelProductName)
        Me.TabPage5.Location = New System.Drawing.Point(4, 32)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(591, 426)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "バージョン"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'LabelLicense
        '
        Me.LabelLicense.AutoSize = True
        Me.LabelLicense.ForeColor = System.Drawing.Color.Black
        Me.LabelLicense.Location = New System.Drawing.Point(120, 346)
        Me.LabelLicense.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLicense.Name = "LabelLicense"
        Me.LabelLicense.Size = New System.Drawing.Size(115, 23)
        Me.LabelLicense.TabIndex = 25
        Me.LabelLicense.Text = "ライセンスキー"
        Me.LabelLicense.Visible = False
        '
        'LicenseSaveBT
        '
        Me.LicenseSaveBT.Location = New System.Drawing.Point(376, 346)
        Me.LicenseSaveBT.Margin = New System.Windows.Forms.Padding(4)
        Me.LicenseSaveBT.Name = "LicenseSaveBT"
        Me.LicenseSaveBT.Size = New System.Drawing.Size(204, 35)
        Me.LicenseSaveBT.TabIndex = 24
        Me.LicenseSaveBT.Text = "ライセンスキー登録"
        Me.LicenseSaveBT.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.PanicHoger
        Me.PictureBox2.Location = New System.Drawing.Point(29, 34)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(56, 49)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'LabelExplanation
        '
        Me.LabelExplanation.AutoSize = True
        Me.LabelExplanation.ForeColor = System.Drawing.Color.Black
        Me.LabelExplanation.Location = New System.Drawing.Point(120, 181)
        Me.LabelExplanation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelExplanation.Name = "LabelExplanation"
        Me.LabelExplanation.Size = New System.Drawing.Size(40, 23)
        Me.LabelExplanation.TabIndex = 3
        Me.LabelExplanation.Text = "説明"
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Location = New System.Drawing.Point(120, 129)
        Me.LabelCopyright.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(55, 23)
        Me.LabelCopyright.TabIndex = 2
        Me.LabelCopyright.Text = "著作者"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(120, 81)
        Me.LabelVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(85, 23)
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = "バージョン"
        '
        'LabelProductName
        '
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.Location = New System.Drawing.Point(120, 40)
        Me.LabelProductName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(55, 23)
        Me.LabelProductName.TabIndex = 0
        Me.LabelProductName.Text = "製品名"
        '
        'frmOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 519)
        Me.Controls.Add(Me.CAN)
        Me.Controls.Add(Me.ADV)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOption"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "オプション"
        Me.TopMost = True
        Me.JogaiMenu.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanicTypeGroup.ResumeLayout(False)
        Me.PanicTypeGroup.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.WallSelectGroup.ResumeLayout(False)
        Me.WallSelectGroup.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents JogaiMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MascotFile As System.Windows.Forms.ComboBox
    Private WithEvents PanicPostion As System.Windows.Forms.ComboBox
    Private WithEvents Clok As System.Windows.Forms.Label
    Private WithEvents MojiBT As System.Windows.Forms.Button
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents PanicTypeGroup As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents SansyouBT As System.Windows.Forms.Button
    Private WithEvents OpenAppName As System.Windows.Forms.TextBox
    Private WithEvents WallSelectGroup As System.Windows.Forms.GroupBox
    Private WithEvents DelBT As System.Windows.Forms.Button
    Private WithEvents DownBT As System.Windows.Forms.Button
    Private WithEvents UpBT As System.Windows.Forms.Button
    Private WithEvents imgSaveBT As System.Windows.Forms.Button
    Private WithEvents GomiFlg As System.Windows.Forms.CheckBox
    Private WithEvents RecentFlg As System.Windows.Forms.CheckBox
    Private WithEvents MiutFlg As System.Windows.Forms.CheckBox
    Private WithEvents KouseiFlg As System.Windows.Forms.CheckBox
    Private WithEvents ADV As System.Windows.Forms.Button
    Private WithEvents CAN As System.Windows.Forms.Button
    Private WithEvents PanicType2 As System.Windows.Forms.RadioButton
    Private WithEvents PanicType1 As System.Windows.Forms.RadioButton
    Private WithEvents PanicType0 As System.Windows.Forms.RadioButton
    Private WithEvents WallRudm As System.Windows.Forms.RadioButton
    Private WithEvents WallSelect As System.Windows.Forms.RadioButton
    Private WithEvents WallSet As System.Windows.Forms.RadioButton
    Private WithEvents AppKidou As System.Windows.Forms.CheckBox
    Private WithEvents JogaiList As System.Windows.Forms.ComboBox
    Private WithEvents swapFlg As System.Windows.Forms.CheckBox
    Private WithEvents JogaiDel As System.Windows.Forms.Button
    Private WithEvents ClikIconChenge As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents WallList As System.Windows.Forms.ListBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PassSetFlg As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkPassWord As System.Windows.Forms.MaskedTextBox
    Friend WithEvents newPassWord As System.Windows.Forms.MaskedTextBox
    Friend WithEvents OldPassWord As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents CheckDsp As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents ClipCheck As System.Windows.Forms.CheckBox
    Private WithEvents ToukaFlg As System.Windows.Forms.CheckBox
    Private WithEvents WallClickCheng As System.Windows.Forms.CheckBox
    Private WithEvents WallStart As System.Windows.Forms.CheckBox
    Private WithEvents IconSearch As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelExplanation As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LicenseSaveBT As System.Windows.Forms.Button
    Friend WithEvents LabelLicense As System.Windows.Forms.Label
    Private WithEvents MouseKirikae As System.Windows.Forms.CheckBox
End Class
