' Works as a settings dialog. Load copies saved values from My.Settings and the INI store into
' radio buttons, lists and combo boxes, then the handlers let the user edit the exclusion list,
' wallpaper list, mascot image, clock font and password, and ADV_Click writes them back. The group
' boxes' Tag properties carry the index of the checked radio button from the click handlers to the
' save step. Load stops frmStanby's Timer1 and FormClosed restarts it. FormClosed also reloads
' My.Settings, so setting changes not saved before the form closes are dropped.
Imports System.IO
Public Class frmOption

    ''' <summary>
    ''' Read once when the form is created, so a bitmap copied while the dialog is open is not seen.
    ''' img is Nothing when the clipboard holds no bitmap (Mono gives no data object for an empty one).
    ''' </summary>
    Private ClipDat As IDataObject = Clipboard.GetDataObject
    ''' <summary>
    ''' Load enables imgSaveBT only when this bitmap is at least the primary screen's size in both
    ''' directions, and imgSaveBT_Click writes it out as a PNG.
    ''' </summary>
    Private img As Image = ClipDat?.GetData(DataFormats.Bitmap)


#Region " パニック時 "

    ''' <summary>
    ''' All four preview controls are hidden and IconSearch is disabled first, then only the set for
    ''' index 5 (image) or 6 (clock) is shown again. Any other index leaves them all hidden. With On
    ''' Error Resume Next, a missing Icon folder or unreadable image leaves the list or picture
    ''' partly filled instead of raising.
    ''' </summary>
    Private Sub PanicPostion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanicPostion.SelectedIndexChanged
        On Error Resume Next
        Clok.Visible = False
        MojiBT.Visible = False
        MascotFile.Visible = False
        PictureBox1.Visible = False
        IconSearch.Enabled = False


        Select Case PanicPostion.SelectedIndex
            Case 5 '画像 ------------------------------------
                PictureBox1.Visible = True
                MascotFile.Visible = True
                Clok.Visible = False
                MojiBT.Visible = False
                MascotFile.Items.Clear()
                Dim files As String()
                Dim iconFile As String
                MascotFile.Items.Add("PanicHoger")
                Dim lstimg As String
                files = Directory.GetFiles(MyDir & "Icon\", "*.*")

                For Each iconFile In files
                    MascotFile.Items.Add(Path.GetFileName(iconFile))
                Next

                If My.Settings.svMascotFile.Equals("PanicHoger") Then
                    PictureBox1.Image = My.Resources.PanicHoger
                Else
                    lstimg = MyDir & "Icon\" & My.Settings.svMascotFile
                    ' Paths are built with backslashes and converted with DirectorySeparatorChar
                    ' so they also resolve where the separator is '/'.
                    PictureBox1.Image = Image.FromFile(lstimg.Replace("\", IO.Path.DirectorySeparatorChar))
                End If
                IconSearch.Enabled = True
            Case 6 ' 時計 ------------------------------------
                Clok.Visible = True
                MojiBT.Visible = True
                MascotFile.Visible = False
                PictureBox1.Visible = False
                ' "hh" is the 12-hour hour, so 14:05:09 shows as 02:05:09.
                Clok.Text = Format(Now(), "hh:mm:ss")
                IconSearch.Enabled = True
        End Select
    End Sub


    ''' <summary>
    ''' Position and type are copied to settings, a dropped mascot file is copied and the exclusion
    ''' list is written before the image-name check. Those steps are already done when that check
    ''' exits.
    ''' </summary>
    Private Sub ADV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADV.Click
        My.Settings.svPanicPos = CByte(PanicPostion.SelectedIndex)
        PanicType = CByte(PanicTypeGroup.Tag)
        My.Settings.svPanicType = CByte(PanicTypeGroup.Tag)
        Dim jg, jf As Integer
        ' Tag holds the full path of a file dropped on MascotFile and is reset to Nothing on Load.
        ' Len of Nothing is 0, so nothing is copied unless a file was dropped.
        If Len(MascotFile.Tag) > 0 Then
            Dim outfileName As String = (MyDir & "Icon\" & Path.GetFileName(MascotFile.Tag))
            ' A file of that name already in Icon\ is replaced by the dropped one.
            File.Copy(MascotFile.Tag, outfileName, True)
        End If

        'Jogai 
        SetINI("JOGAI", "CUT", JogaiList.Items.Count)
        ' CUT is written even for an empty list, so Load then reads zero entries. Only J0 to
        ' J(CUT-1) are read back.
        If JogaiList.Items.Count > 0 Then
            SetINI("JOGAI", "CUT", JogaiList.Items.Count)

            For jg = 0 To JogaiList.Items.Count - 1
                SetINI("JOGAI", "J" & jg, JogaiList.Items.Item(jg))
            Next
        End If

        PanicPos = My.Settings.svPanicPos
        PanicType = My.Settings.svPanicType


        clipflg = My.Settings.svClipCheck
        ' Index 5 is image mode, and it needs a file name. The form stays open with focus on
        ' MascotFile.
        If PanicPostion.SelectedIndex.Equals(5) And MascotFile.Text.Length < 1 Then
            MsgBox("画像ファイルを指定して下さい。", MsgBoxStyle.Critical)
            MascotFile.Select()
            Exit Sub
        End If

        My.Settings.svWallSelectType = WallSelectGroup.Tag

        ' DelBT_Click uses the same SetINI call with Nothing before rewriting CUT and the LIST
        ' entries.
        SetINI("Wall", Nothing, Nothing)

        If WallList.Items.Count > 0 Then

            SetINI("Wall", "CUT", WallList.Items.Count)
            For jf = 0 To WallList.Items.Count - 1
                SetINI("Wall", "LIST" & jf, WallList.Items.Item(jf))
            Next
        End If
        ' WallMax is the highest LIST index, e.g. three wallpapers give CUT 3 and WallMax 2.
        WallMax = GetINI("WALL", "CUT") - 1
        PassFlg = PassSetFlg.Checked 'パスワード使用フラグ

        ' HoleType is 2 when svToukaFlg is set and 1 otherwise.
        If My.Settings.svToukaFlg Then
            HoleType = 2
        Else
            HoleType = 1
        End If

        My.Settings.Save()
        System.Windows.Forms.Clipboard.Clear()
        Dim msg As String = "設定を保存しました。(^o^)　"
        MsgBox(msg, vbExclamation Or vbSystemModal)
        ' Close runs frmOption_FormClosed, which reloads the settings just saved and restarts
        ' frmStanby's timer before initRt runs.
        Me.Close()

        Call frmStanby.initRt()
    End Sub


    '参照ボタン
    Private Sub SansyouBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SansyouBT.Click
        Dim ofd As New OpenFileDialog
        With ofd
            .Filter = "All Files (*.*)|*.*"
            .Title = "実行するファイルを選択して下さい。"
            ' The dialog starts in the user's documents folder. OpenAppName changes only on OK,
            ' which also raises its TextChanged check.
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            If .ShowDialog() = DialogResult.OK Then
                OpenAppName.Text = .FileName
            End If
            .Dispose()
        End With
    End Sub

    Private Sub CAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAN.Click
        ' Reload drops every unsaved settings change made on this form. FormClosed reloads again.
        My.Settings.Reload()
        Me.Close()
    End Sub

    Private Sub frmOption_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Each step runs under On Error Resume Next, so a step that fails does not stop the ones
        ' after it.
        On Error Resume Next
        frmImgDsp.Close()
        My.Settings.Reload()
        frmStanby.Timer1.Start()  '再度タイマーＳＴＡＲＴ
        Me.BackgroundImage.Dispose()
        Me.Dispose()

    End Sub

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frmStanby.Timer1.Stop()   '一時的にタイマーをSTOPさせる
        ' The stored position indexes Items. Setting Text to that item selects it, which runs
        ' PanicPostion_SelectedIndexChanged and fills the mascot or clock controls before
        ' SelectedIndex is read below.
        PanicPostion.Text = PanicPostion.Items(My.Settings.svPanicPos)

        PanicPos = CByte(PanicPostion.SelectedIndex)

        ' Only the clock case does work here. Cases 1 and 5 are empty.
        Select Case PanicPos
            Case 1


            Case 5 '画像 ------------------------------------


            Case 6 '時計------------------------------------
                Clok.Text = Format(Now(), "hh:mm:ss")
        End Select

        PanicTypeGroup.Tag = My.Settings.svPanicType

        MascotFile.Tag = Nothing

        Dim radioButtons(2) As RadioButton
        radioButtons(0) = PanicType0
        radioButtons(1) = PanicType1
        radioButtons(2) = PanicType2
        ' The saved type indexes the three buttons. Checking one raises PanicType0_CheckedChanged,
        ' which writes the Tag back and sets Panel2, Button1 and swapFlg. A value outside 0 to 2
        ' raises an error that On Error Resume Next skips, leaving none checked.
        radioButtons(PanicTypeGroup.Tag).Checked = True

        Dim JogaiMax As Integer
        Dim i As Byte
        JogaiMax = GetINI("Jogai", "CUT")

        If JogaiMax > 0 Then
            For i = 0 To JogaiMax - 1
                JogaiList.Items.Add(GetINI("Jogai", "J" & i))
            Next
        End If
        ' The count label, e.g. " *** 3件除外 ***", goes into the edit box. JogaiList_KeyDown ignores
        ' Enter while the text starts with " *** ".
        JogaiList.SelectedText = " *** " & JogaiList.Items.Count & "件除外 ***"
        ' -1 means Enter adds a new entry. Selecting an item stores its index so Enter replaces
        ' that item instead.
        JogaiList.Tag = -1 '新規追加

        AppKidou.Enabled = False
        ' The launch checkbox needs a path longer than 8 characters, the same limit as
        ' OpenAppName_DragDrop and OpenAppName_TextChanged.
        If Len(My.Settings.svOpenAppName) > 8 Then
            AppKidou.Enabled = True
        End If
        WallSelectGroup.Tag = My.Settings.svWallSelectType

        Dim radioButtons2(2) As RadioButton
        radioButtons2(0) = WallSet
        radioButtons2(1) = WallSelect
        radioButtons2(2) = WallRudm
        radioButtons2(WallSelectGroup.Tag).Checked = True

        Dim WallMAX2 As Byte
        WallMAX2 = GetINI("Wall", "CUT")

        ' With no stored list, every file in the Wall folder is listed by full path. That list
        ' reaches the INI only through ADV_Click or DelBT_Click.
        If WallMAX2 > 0 Then
            For i = 0 To WallMAX2 - 1
                WallList.Items.Add(GetINI("Wall", "LIST" & i))
            Next
        Else
            Dim files As String() = Directory.GetFiles(MyDir & "Wall\", "*.*")
            For Each wallFile As String In files
                WallList.Items.Add(System.IO.Path.GetFullPath(wallFile))
            Next
        End If

        Dim myKey, myLicense As String
        myKey = SerialKey()
        ' The expected license is derived from this machine's serial key and compared with the
        ' registry value. A match hides the register button and shows LabelLicense.
        myLicense = LicenseKey(myKey)

        Dim regs As String
        regs = GetReg("License")

        If (regs = myLicense) Then
            LicenseSaveBT.Visible = False
        Else
            LicenseSaveBT.Visible = True
        End If
        LabelLicense.Visible = Not LicenseSaveBT.Visible


        Panel1.Enabled = My.Settings.svPassFlg

        ' With no stored password there is nothing to verify, so the old-password box is disabled.
        If My.Settings.svPassWord = Nothing Then : OldPassWord.Enabled = False : End If

        ' A checked box is locked here. Button2_Click with an empty new password is what unchecks
        ' it.
        If PassSetFlg.Checked Then : PassSetFlg.Enabled = False : End If

        'データがあれば
        Dim sh, sw As Integer
        sh = Screen.PrimaryScreen.Bounds.Height
        sw = Screen.PrimaryScreen.Bounds.Width
        If Not img Is Nothing Then
            ' On a 1920x1080 screen, a 1920x1080 bitmap enables saving but a 1920x1000 one does
            ' not.
            If img.Height >= sh And img.Width >= sw Then
                imgSaveBT.Enabled = True
            End If
        End If


    End Sub

    Private Sub imgSaveBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgSaveBT.Click
        On Error Resume Next
        Dim i As Integer
        ' Picks the first free name: with Wall0.png and Wall1.png present, i ends at 2 and
        ' Wall2.png is used.
        While System.IO.File.Exists(MyDir & "Wall\Wall" & i & ".png")
            i = i + 1
        End While

        ' The list keeps the backslash form. Only the saved path is converted to the platform
        ' separator.
        WallList.Items.Add(MyDir & "Wall\Wall" & i & ".png")
        img.Save((MyDir & "Wall\Wall" & i & ".png").Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
        System.Windows.Forms.Clipboard.Clear()
    End Sub

    Private Sub WallList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WallList.Click

        ' The first item cannot be deleted or moved up, and the last cannot move down. With no
        ' items, SelectedIndex -1 equals Count - 1, so Down is disabled.
        If WallList.SelectedIndex = 0 Then
            DelBT.Enabled = False : UpBT.Enabled = False
        Else
            DelBT.Enabled = True : UpBT.Enabled = True
        End If

        If WallList.SelectedIndex = WallList.Items.Count - 1 Then
            DownBT.Enabled = False
        Else
            DownBT.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' rflg 0 moves the selected wallpaper up one place and any other value moves it down. The scan
    ''' runs from the end, swaps only the first selected item with its neighbour, and moves the
    ''' selection with it.
    ''' </summary>
    Private Sub WallListUpDown(ByVal rflg As Byte)
        On Error Resume Next
        Dim i, j As Integer
        Dim s As String

        With WallList
            For i = .Items.Count - 1 To 0 Step -1
                If .GetSelected(i) = True Then
                    If rflg = 0 Then
                        j = i - 1
                    Else
                        j = i + 1
                    End If
                    s = .Items(j)
                    .Items(j) = .Items(i)
                    .Items(i) = s
                    .SelectedIndex = j

                    Exit For

                End If
            Next
        End With
    End Sub

    Private Sub UpBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpBT.Click
        WallListUpDown(0)
    End Sub

    Private Sub DownBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownBT.Click
        WallListUpDown(1)
    End Sub

    Private Sub DelBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelBT.Click
        On Error Resume Next
        Dim i As Integer
        Dim msg As String = "壁紙を削除します。良ろしいですか？"

        Dim dirSt As String = MyDir & "Wall"
        Dim fiSt As String = WallList.SelectedItem

        frmImgDsp.Close()

        ' At least one wallpaper always remains. With a single entry nothing is removed, but the
        ' INI is still rewritten.
        If WallList.Items.Count > 1 Then

            ' Only files inside the app's own Wall folder are deleted from disk, after
            ' confirmation. For example, "<MyDir>Wall\Wall2.png" has directory "<MyDir>Wall" and
            ' matches. Entries from elsewhere are only removed from the list.
            If dirSt.Replace("\", IO.Path.DirectorySeparatorChar).Equals(IO.Path.GetDirectoryName(fiSt.Replace("\", IO.Path.DirectorySeparatorChar))) Then
                If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    ' frmImgDsp was closed above and DoEvents lets that finish before the file is
                    ' deleted.
                    System.Windows.Forms.Application.DoEvents()
                    File.Delete(fiSt)
                    WallList.Items.RemoveAt(WallList.SelectedIndex)

                Else
                    Exit Sub
                End If
            Else

                WallList.Items.RemoveAt(WallList.SelectedIndex)

            End If
        End If

        ' WallList
        SetINI("Wall", Nothing, Nothing)
        If WallList.Items.Count > 0 Then
            SetINI("Wall", "CUT", WallList.Items.Count)
            For i = 0 To WallList.Items.Count - 1
                SetINI("Wall", "LIST" & i, WallList.Items.Item(i))
            Next
        End If

    End Sub
#End Region

#Region "「フォントを選択」"
    Private Sub MojiBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MojiBT.Click

        Dim fd As New FontDialog

        With fd
            .Font = Clok.Font
            .Color = Clok.ForeColor
            ' The dialog limits sizes to 10 to 50 points and offers colour. Clok changes only when
            ' the dialog is not cancelled.
            .MaxSize = 50
            .MinSize = 10
            .FontMustExist = True
            .ShowColor = True

            If fd.ShowDialog <> DialogResult.Cancel Then
                Clok.Font = .Font
                Clok.ForeColor = .Color
            End If
        End With
    End Sub
#End Region

#Region ""

    Private Sub OpenAppName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles OpenAppName.DragDrop

        OpenAppName.Text = Nothing
        ' Only the first dropped file is used. Setting Text also raises OpenAppName_TextChanged,
        ' and a path longer than 8 characters enables and checks AppKidou.
        OpenAppName.Text = e.Data.GetData(DataFormats.FileDrop)(0)
        If Len(OpenAppName.Text) > 8 Then
            AppKidou.Enabled = True
            AppKidou.Checked = True
        Else
            AppKidou.Enabled = False
            AppKidou.Checked = False
        End If

    End Sub

    Private Sub OpenAppName_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles OpenAppName.DragEnter
        ' Only file drops get the Copy effect. Other data leaves the effect at None, so no drop
        ' follows.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub WallList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles WallList.DragDrop
        ' The first dropped file is added as is. Its image is loaded only when it is clicked for
        ' preview.
        WallList.Items.Add(e.Data.GetData(DataFormats.FileDrop)(0))
    End Sub

    Private Sub WallList_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles WallList.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub WallList_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles WallList.MouseClick
        On Error GoTo endflg

        With frmImgDsp

            ' This is this form's PictureBox1. The preview form is shown only when its Tag equals
            ' 0.
            If PictureBox1.Tag = 0 Then .Show()


            ' The previous preview is disposed, so it keeps no wallpaper file open (削除 deletes it).
            If .PictureBox1.Image IsNot Nothing Then .PictureBox1.Image.Dispose()
            .PictureBox1.Image = Nothing
            ' The chosen path is converted to the platform separator before loading.
            .PictureBox1.Image = Image.FromFile(WallList.Items(WallList.SelectedIndex).Replace("\", IO.Path.DirectorySeparatorChar))
            .TopMost = True

        End With

        Exit Sub
endflg:
        ' Error 53 is file not found. It closes the preview and shows a message. Any other error
        ' just resumes at the next statement.
        If Err.Number = 53 Then 'ファイルが見つからない時
            frmImgDsp.Close()
            MsgBox("ファイルが見つかりません。　", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal)

        End If
        Resume Next

    End Sub

    Private Sub MascotFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MascotFile.DragDrop
        Dim FilName As String = e.Data.GetData(DataFormats.FileDrop)(0)

        MascotFile.Text = Path.GetFileName(FilName)
        MascotFile.Items.Add(Path.GetFileName(FilName))
        ' The full path is kept so ADV_Click can copy the file into Icon\. The list shows only the
        ' name.
        MascotFile.Tag = FilName


    End Sub

    Private Sub MascotFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MascotFile.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub MascotFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MascotFile.SelectedIndexChanged
        Dim lstimg As String

        If MascotFile.SelectedItem.Equals("PanicHoger") Then
            PictureBox1.Image = My.Resources.PanicHoger
        Else
            ' Any entry other than "PanicHoger" is looked up by name inside the Icon folder.
            lstimg = MyDir & "Icon\" & MascotFile.SelectedItem
            PictureBox1.Image = Image.FromFile(lstimg.Replace("\", IO.Path.DirectorySeparatorChar))
        End If

    End Sub

#End Region


    Private Sub JogaiDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JogaiDel.Click
        Dim msg As String
        msg = JogaiList.SelectedItem & "除外リストから削除しますか？"

        If MsgBox(msg, vbExclamation Or vbYesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' The entry is removed only when one is selected. The count label is refreshed either
            ' way.
            If JogaiList.SelectedIndex >= 0 Then
                JogaiList.Items.RemoveAt(JogaiList.SelectedIndex)
            End If
        End If
        JogaiList.SelectedText = " *** " & JogaiList.Items.Count & "件除外 ***"

    End Sub

    Private Sub JogaiList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles JogaiList.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Microsoft.VisualBasic.Left(JogaiList.Text, 5) <> " *** " Then
                If Len(JogaiList.Text) > 0 Then

                    With JogaiList
                        ' Tag -1 appends the typed text. Otherwise, e.g. Tag 2, the item at index
                        ' 2 is removed and the new text is inserted there. Tag then returns to -1.
                        If .Tag < 0 Then
                            .Items.Add(JogaiList.Text)
                        Else
                            .Items.RemoveAt(.Tag)

                            .Items.Insert(.Tag, JogaiList.Text)
                        End If

                        JogaiList.Text = " *** " & JogaiList.Items.Count & "件除外 ***"
                        JogaiList.Tag = -1
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub JogaiList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JogaiList.SelectedIndexChanged
        JogaiList.Tag = JogaiList.SelectedIndex
    End Sub

    Private Sub OpenAppName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenAppName.TextChanged
        If Len(OpenAppName.Text) > 8 Then
            AppKidou.Enabled = True
        Else
            AppKidou.Enabled = False
            AppKidou.Checked = False
            ' With 8 or fewer characters the launch option is switched off and the caret goes to
            ' the end of the text.
            OpenAppName.Select(OpenAppName.Text.Length, 0)
        End If
    End Sub

    Private Sub WallSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WallSet.Click
        ' The values 0, 1 and 2 match the radioButtons2 order in Load and are saved to
        ' svWallSelectType by ADV_Click.
        WallSelectGroup.Tag = 0
    End Sub

    Private Sub WallSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WallSelect.Click
        WallSelectGroup.Tag = 1
    End Sub

    Private Sub WallRudm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WallRudm.Click
        WallSelectGroup.Tag = 2
    End Sub

    ''' <summary>
    ''' Handles all three type buttons. The checked one's index goes into PanicTypeGroup.Tag for
    ''' ADV_Click. Panel2 is enabled for type 0 and otherwise follows ClikIconChenge. Button1 is
    ''' enabled only for type 0 and swapFlg only for type 1.
    ''' </summary>
    Private Sub PanicType0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanicType0.CheckedChanged, PanicType1.CheckedChanged, PanicType2.CheckedChanged

        Dim RadioButtons(2) As RadioButton, i As Byte

        RadioButtons(0) = PanicType0
        RadioButtons(1) = PanicType1
        RadioButtons(2) = PanicType2

        For i = 0 To 2
            If RadioButtons(i).Checked Then PanicTypeGroup.Tag = CByte(i)
        Next
        Panel2.Enabled = PanicType0.Checked

        If Not PanicType0.Checked Then Panel2.Enabled = ClikIconChenge.Checked
        Button1.Enabled = PanicType0.Checked
        swapFlg.Enabled = PanicType1.Checked

    End Sub

    Private Sub IconSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IconSearch.Click
        ' Resets the standby panel position to (10, 10).
        My.Settings.svStanbyPos = New Point(10, 10)
        ' Mono's binding does not move the panel when the setting changes.
        frmStanby.Location = My.Settings.svStanbyPos
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With frmMain
            ' frmMain is shown with Tag 2. Closing this form afterwards reloads settings, so
            ' unsaved changes here are lost.
            .Tag = 2
            .Show()
        End With
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim OldPW As String = String.Empty
        If My.Settings.svPassWord.Length > 0 Then
            ' The stored password is decrypted with the fixed key "panic" and must equal
            ' OldPassWord. When none is stored, an empty old-password box matches.
            OldPW = DecryptString(My.Settings.svPassWord, "panic")
        End If

        If Not OldPW.Equals(OldPassWord.Text) Then
            MsgBox("現パスワードが一致しません。", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal)
            OldPassWord.Focus()
            Exit Sub
        End If

        If Not newPassWord.Text.Equals(chkPassWord.Text) Then
            MsgBox("確認ボックスと一致しません。", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal)
            chkPassWord.Text = ""
            chkPassWord.Focus()
            Exit Sub
        End If

        Dim MsgSt As String = String.Empty
        ' In VB an empty string equals Nothing, so an empty new password takes this branch: it
        ' clears the stored password and turns password use off.
        If newPassWord.Text = Nothing Then
            My.Settings.svPassWord = newPassWord.Text
            PassSetFlg.Checked = False
            PassFlg = False
            MsgSt = "パスワードを解除しました。"

        Else
            My.Settings.svPassWord = EncryptString(newPassWord.Text, "panic")
            MsgSt = "パスワードを保存しました。" & Chr(13) & Chr(10) & _
                    "絶対に忘れないよう注意して下さい。"
        End If

        ' Password changes are saved at once and the form closes, so other unsaved edits are then
        ' reloaded away.
        My.Settings.Save()

        MsgBox(MsgSt, MsgBoxStyle.Exclamation + vbSystemModal)

        Me.Close()
    End Sub


    Private Sub PassSetFlg_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PassSetFlg.CheckedChanged
        Panel1.Enabled = PassSetFlg.Checked
    End Sub

    Private Sub CheckDsp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckDsp.CheckedChanged
        Dim pwchar As String = String.Empty
        ' When checked, the password boxes show typed text. Otherwise they mask it with ●.
        If CheckDsp.Checked Then
            pwchar = ""
        Else
            pwchar = "●"
        End If
        newPassWord.PasswordChar = pwchar
        chkPassWord.PasswordChar = pwchar

    End Sub

    Private Sub LicenseSaveBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmStart.ShowDialog()

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Fills the version tab only when it is selected. It uses assembly information and the
        ' license key stored in the registry.
        If TabControl1.SelectedTab.Text = "バージョン" Then
            Dim appName As String
            If My.Application.Info.Title <> "" Then
                appName = My.Application.Info.Title
            Else
                appName = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If

            'すべての製品バージョン情報を表示する
            LabelProductName.Text = "製品名　　　 " + My.Application.Info.ProductName
            LabelVersion.Text = String.Format("バージョン　 {0}", _
                My.Application.Info.Version.ToString())
            LabelCopyright.Text = "著作者　　　 " + My.Application.Info.Copyright
            LabelExplanation.Text = "説明　　　　 " + My.Application.Info.Description
            LabelLicense.Text = "ﾗｲｾﾝｽｷｰ  　　 " + GetReg("License")
        End If
    End Sub

    Private Sub TabPage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub

    Private Sub LicenseSaveBT_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseSaveBT.Click
        ' Opens frmStart modally.
        frmStart.ShowDialog()
    End Sub

    Private Sub ClikIconChenge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClikIconChenge.CheckedChanged
        ' With type 0 selected Panel2 stays enabled. Otherwise it follows this checkbox.
        If Not PanicType0.Checked Then Panel2.Enabled = ClikIconChenge.Checked
    End Sub

    Private Sub MouseKirikae_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MouseKirikae.CheckedChanged

    End Sub
End Class
