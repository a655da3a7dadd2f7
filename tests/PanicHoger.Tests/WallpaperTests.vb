Imports System.IO

Public Class WallpaperTests
    ''' <summary>A user's click on a wallpaper in the list (selects it and previews it).</summary>
    Private Shared Sub ClickItem(ByVal dialog As PanicHoger.frmOption, ByVal index As Integer)
        ' Aims at a point 5 pixels into the row and halfway down it, then converts it to screen
        ' coordinates because the pointer command takes screen positions; e.g. a row at Y=34 with
        ' height 17 is hit at client Y=42, since integer division makes 17 \ 2 = 8.
        Dim r As Rectangle = dialog.WallList.GetItemRectangle(index)
        Dim p As Point = dialog.WallList.PointToScreen(New Point(r.X + 5, r.Y + r.Height \ 2))
        Ui.Xdo(String.Format("mousemove {0} {1} click 1", p.X, p.Y))
    End Sub

    <Fact>
    Public Sub SpaceShowsTheNextWallpaper()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   CoverTests.TwoWallpapers()
                   Ui.Panic(0)
                   Dim cover As PanicHoger.frmMain = Ui.Forms.frmMain
                   Ui.Xdo("mousemove 400 300 key space")
                   Assert.Equal(Color.Green.ToArgb(), CoverTests.Shade(cover).ToArgb())
                   cover.Close()
               End Sub)
    End Sub

    <Theory>
    <InlineData("0", 1, 0)>
    <InlineData("1", 0, 1)>
    <InlineData("1", 1, 0)>
    Public Sub ClosingTheCoverPicksTheNextBySelectionMode(ByVal mode As String, ByVal shown As Byte, ByVal nextOne As Integer)
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim files As String() = CoverTests.TwoWallpapers()
                   ' A save, as a new user's trial start does one; "0" is the default and is left to it.
                   PanicHoger.My.MySettings.Default.Save()
                   If mode <> "0" Then PanicHoger.My.MySettings.Default.svWallSelectType = mode
                   PanicHoger.mdPanic.WallCount = shown
                   Ui.Panic(0)
                   ' The panic must leave WallCount where it was set; only closing the cover moves
                   ' it on, as the next two asserts check.
                   Assert.Equal(shown, PanicHoger.mdPanic.WallCount)
                   Ui.Forms.frmMain.Close()
                   Assert.Equal(nextOne, CInt(PanicHoger.mdPanic.WallCount))
                   Assert.Equal(files(nextOne), PanicHoger.mdPanic.WallFile)
                   ' Puts the mode back to "0" so later tests in the same run start from the
                   ' default.
                   PanicHoger.My.MySettings.Default.svWallSelectType = "0"
               End Sub)
    End Sub

    <Fact>
    Public Sub RandomModeStaysInTheList()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim files As String() = CoverTests.TwoWallpapers()
                   PanicHoger.My.MySettings.Default.svWallSelectType = "2"
                   For i As Integer = 1 To 5
                       Ui.Panic(0)
                       Ui.Forms.frmMain.Close()
                       Assert.Contains(PanicHoger.mdPanic.WallFile, files)
                   Next
                   PanicHoger.My.MySettings.Default.svWallSelectType = "0"
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsListReorderDeleteAndSave()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim files As String() = CoverTests.TwoWallpapers()
                   ' Copies the first wallpaper outside the Wall folder. Writing it as LIST2 and
                   ' raising CUT to 3 before the dialog opens makes the list load three entries in
                   ' that order.
                   Dim outside As String = Ui.DataDir & "outside.png"
                   File.Copy(files(0), outside, True)
                   PanicHoger.mdINI.SetINI("Wall", "LIST2", outside)
                   PanicHoger.mdINI.SetINI("Wall", "CUT", "3")
                   Dim dialog As PanicHoger.frmOption = Ui.Options(1)
                   Assert.Equal(New Object() {files(0), files(1), outside}, dialog.WallList.Items.Cast(Of Object).ToArray())
                   ' Selecting the second entry and pressing UpBT swaps it with the first, as the
                   ' next assert checks.
                   ClickItem(dialog, 1)
                   Ui.Press(dialog, "UpBT")
                   Assert.Equal(New Object() {files(1), files(0), outside}, dialog.WallList.Items.Cast(Of Object).ToArray())
                   ' 削除: a file outside Wall is only unlisted, one inside Wall is deleted too.
                   ClickItem(dialog, 2)
                   Ui.Press(dialog, "DelBT")
                   Assert.True(File.Exists(outside))
                   ClickItem(dialog, 1)
                   Ui.Press(dialog, "DelBT")
                   ' After the swap, index 1 holds files(0), which lives in Wall, so the file
                   ' itself must be gone.
                   Assert.False(File.Exists(files(0)))
                   ' The last entry stays.
                   ClickItem(dialog, 0)
                   Ui.Press(dialog, "DelBT")
                   Assert.Equal(New Object() {files(1)}, dialog.WallList.Items.Cast(Of Object).ToArray())
                   ' The INI is rewritten from the remaining list: CUT drops from 3 to 1, and
                   ' LIST0 holds the one entry left.
                   Assert.Equal("1", PanicHoger.mdINI.GetINI("WALL", "CUT"))
                   Assert.Equal(files(1), PanicHoger.mdINI.GetINI("WALL", "LIST0"))
                   dialog.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheScreenSizedClipboardPictureIntoWall()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   ' Mono's clipboard hands over no picture: the test gives the dialog the one it would read.
                   Dim shot As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                   ' Reflection sets the private img field on the default frmOption before Options
                   ' shows it, so the save button has a screen-sized bitmap to write.
                   GetType(PanicHoger.frmOption).GetField("img", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Ui.Forms.frmOption, shot)
                   Dim dialog As PanicHoger.frmOption = Ui.Options(1)
                   Dim saved As String = Ui.DataDir & "Wall/Wall0.png"
                   ' Deleting Wall0.png first makes the existence check prove that this press
                   ' wrote the file.
                   File.Delete(saved)
                   Ui.Press(dialog, "imgSaveBT")
                   Assert.True(File.Exists(saved))
                   ' The list holds the path built from MyDir with a backslash, so the assert
                   ' matches that exact string rather than the slash path checked above.
                   Assert.Contains(PanicHoger.mdINI.MyDir & "Wall\Wall0.png", dialog.WallList.Items.Cast(Of String))
                   dialog.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickPreviewsTheWallpaperOrSaysItIsMissing()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim files As String() = CoverTests.TwoWallpapers()
                   File.Delete(files(1))
                   Dim dialog As PanicHoger.frmOption = Ui.Options(1)
                   ClickItem(dialog, 0)
                   Assert.Equal(64, Ui.Forms.frmImgDsp.PictureBox1.Image.Width)
                   ' Clearing Said first ties the message to this click alone.
                   Ui.Said.Clear()
                   ClickItem(dialog, 1)
                   Assert.Contains("ファイルが見つかりません。　", Ui.Said)
                   dialog.Close()
               End Sub)
    End Sub
End Class
