Imports System.IO

Public Class OptionsTests
    ''' <summary>A user's typing into the box, then Enter.</summary>
    Private Shared Sub Enter(ByVal box As Control, ByVal text As String)
        ' Aims ten pixels in from the left and halfway down, in screen coordinates. ctrl+a selects
        ' any old text so the typing replaces it. Return goes in a run of its own, after the
        ' typing has been pumped.
        Dim p As Point = box.PointToScreen(New Point(10, box.Height \ 2))
        Ui.Xdo(String.Format("mousemove {0} {1} click 1 key ctrl+a type {2}", p.X, p.Y, text))
        Ui.Xdo("key Return")
    End Sub

    <Fact>
    Public Sub EmptyMascotNameIsRefused()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim dialog As PanicHoger.frmOption = Ui.Options(0)
                   ' Index 5 is the mascot mode, which needs a picture. With the name empty, OK
                   ' shows only the refusal and the dialog stays open.
                   Ui.Control(Of ComboBox)(dialog, "PanicPostion").SelectedIndex = 5
                   Ui.Control(Of ComboBox)(dialog, "MascotFile").Text = ""
                   Ui.Said.Clear()
                   Ui.Press(dialog, "ADV")
                   Assert.Equal({"画像ファイルを指定して下さい。"}, Ui.Said.ToArray())
                   Assert.True(dialog.Visible)
                   Ui.Press(dialog, "CAN")
               End Sub)
    End Sub

    <Fact>
    Public Sub OkSavesExclusionsMascotAndTypeAndRereadsThemIntoThePanel()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim source As String = Ui.DataDir & "dropped.png"
                   Using b As New Bitmap(30, 20)
                       b.Save(source, Imaging.ImageFormat.Png)
                   End Using
                   ' An older mascot of the same name in Icon is replaced.
                   Using b As New Bitmap(10, 10)
                       b.Save(Ui.DataDir & "Icon/dropped.png", Imaging.ImageFormat.Png)
                   End Using
                   Dim dialog As PanicHoger.frmOption = Ui.Options(0)
                   ' The exclusion list: type + Enter adds, a selected entry is replaced.
                   Dim jogai As ComboBox = Ui.Control(Of ComboBox)(dialog, "JogaiList")
                   ' Counts the entries already there, so the new ones are found after them.
                   Dim before As Integer = jogai.Items.Count
                   Enter(jogai, "Alpha")
                   Enter(jogai, "Beta")
                   jogai.SelectedIndex = before
                   Enter(jogai, "Gamma")
                   ' Alpha lands at index before and Beta after it. Gamma, entered with Alpha
                   ' selected, replaces it, which leaves Gamma, Beta.
                   Assert.Equal({"Gamma", "Beta"}, jogai.Items.Cast(Of String).Skip(before).ToArray())
                   ' The mascot: a dropped file, copied into Icon on OK.
                   Ui.Control(Of ComboBox)(dialog, "PanicPostion").SelectedIndex = 5
                   Dim drop As New DataObject(DataFormats.FileDrop, New String() {source})
                   ' OnDragDrop is raised directly with a FileDrop holding the new picture, as a
                   ' real drop would bring it.
                   Ui.Raise(Ui.Control(Of ComboBox)(dialog, "MascotFile"), "OnDragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   Ui.Control(Of RadioButton)(dialog, "PanicType1").Checked = True
                   Ui.Press(dialog, "ADV")
                   Assert.True(File.Exists(Ui.DataDir & "Icon/dropped.png"))
                   ' Entries are saved under zero-based keys and CUT holds their count. With 3
                   ' entries before, Gamma is J3, Beta is J4 and CUT is 5.
                   Assert.Equal("Beta", PanicHoger.mdINI.GetINI("Jogai", "J" & (before + 1)))
                   Assert.Equal(CStr(before + 2), PanicHoger.mdINI.GetINI("JOGAI", "CUT"))
                   Assert.Equal(5, CInt(PanicHoger.My.MySettings.Default.svPanicPos))
                   Assert.Equal(1, CInt(PanicHoger.mdPanic.PanicType))
                   ' The panel takes the copied 30 by 20 picture, not the older 10 by 10 one, and
                   ' its menu shows type 1.
                   Assert.Equal(New Size(30, 20), Ui.Forms.frmStanby.Size)
                   Assert.True(Ui.Forms.frmStanby.menuSelect1.Checked)
                   ' Mode and type go back to 0, and initRt re-reads them, for later tests.
                   PanicHoger.My.MySettings.Default.svPanicPos = 0
                   PanicHoger.My.MySettings.Default.svPanicType = 0
                   Ui.Forms.frmStanby.initRt()
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelDiscardsTheEdits()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim dialog As PanicHoger.frmOption = Ui.Options(2)
                   Dim toukaBefore As Boolean = PanicHoger.My.MySettings.Default.svToukaFlg
                   ' The setting is flipped while the dialog is open; Cancel must put back the
                   ' value it had before.
                   PanicHoger.My.MySettings.Default.svToukaFlg = Not toukaBefore
                   Ui.Press(dialog, "CAN")
                   Assert.Equal(toukaBefore, PanicHoger.My.MySettings.Default.svToukaFlg)
               End Sub)
    End Sub

    <Fact>
    Public Sub ApplicationToOpenNeedsMoreThanEightCharacters()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim dialog As PanicHoger.frmOption = Ui.Options(0)
                   Dim name As TextBox = Ui.Control(Of TextBox)(dialog, "OpenAppName")
                   ' C:\a.exe has eight characters and leaves the launch box disabled; C:\ab.exe,
                   ' with nine, enables it.
                   name.Text = "C:\a.exe"
                   Assert.False(Ui.Control(Of CheckBox)(dialog, "AppKidou").Enabled)
                   name.Text = "C:\ab.exe"
                   Assert.True(Ui.Control(Of CheckBox)(dialog, "AppKidou").Enabled)
                   Ui.Press(dialog, "CAN")
               End Sub)
    End Sub

    <Fact>
    Public Sub PasswordIsSetChangedAndClearedOnlyWithMatchingBoxes()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim dialog As PanicHoger.frmOption = Ui.Options(3)
                   dialog.PassSetFlg.Checked = True
                   dialog.newPassWord.Text = "secret"
                   dialog.chkPassWord.Text = "other"
                   Ui.Said.Clear()
                   ' Button2 applies the password boxes; a confirmation that differs is refused
                   ' with a message.
                   dialog.Button2.PerformClick()
                   Assert.Equal({"確認ボックスと一致しません。"}, Ui.Said.ToArray())
                   dialog.chkPassWord.Text = "secret"
                   dialog.Button2.PerformClick()
                   Ui.Pump(200)
                   ' The matching pair is stored encrypted with the key "panic". The pump lets the
                   ' click finish before the tab is opened again.
                   Assert.Equal("secret", PanicHoger.mdSerial.DecryptString(PanicHoger.My.MySettings.Default.svPassWord, "panic"))
                   dialog = Ui.Options(3)
                   ' A current password is now set, so a wrong one in OldPassWord is refused.
                   dialog.OldPassWord.Text = "wrong"
                   Ui.Said.Clear()
                   dialog.Button2.PerformClick()
                   Assert.Equal({"現パスワードが一致しません。"}, Ui.Said.ToArray())
                   dialog.OldPassWord.Text = "secret"
                   ' The right current password with both new boxes empty clears the stored value
                   ' and turns PassFlg off.
                   dialog.newPassWord.Text = ""
                   dialog.chkPassWord.Text = ""
                   dialog.Button2.PerformClick()
                   Ui.Pump(200)
                   Assert.Equal("", PanicHoger.My.MySettings.Default.svPassWord)
                   Assert.False(PanicHoger.mdPanic.PassFlg)
               End Sub)
    End Sub

    <Fact>
    Public Sub VersionTabShowsTheProductAndOpensTheLicenceDialog()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim dialog As PanicHoger.frmOption = Ui.Options(4)
                   Assert.Contains("PanicHoger", dialog.LabelProductName.Text)
                   Assert.StartsWith("バージョン", dialog.LabelVersion.Text)
                   Ui.Said.Clear()
                   ' Tab 4 shows the product and version. Its licence button opens the licence
                   ' dialog, which Ui answers with 'trial'.
                   dialog.LicenseSaveBT.PerformClick()
                   Assert.Contains("試用を開始します。", Ui.Said)
                   Ui.Press(dialog, "CAN")
               End Sub)
    End Sub
End Class
