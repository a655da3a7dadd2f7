Imports System.IO

Public Class StandbyTests
    <Fact>
    Public Sub ShiftDragMovesThePanelAndKeepsItsPlace()
        Ui.Run(Sub()
                   Dim panel As PanicHoger.frmStanby = Ui.StartProgram()
                   Dim before As Point = panel.Location
                   ' One xdotool run: the move loop holds the UI thread while the button is down.
                   Process.Start("xdotool", String.Format("mousemove {0} {1} keydown shift sleep 0.2 mousedown 1 sleep 0.2 mousemove {2} {3} sleep 0.2 mousemove {4} {5} sleep 0.3 mouseup 1 keyup shift", before.X + 20, before.Y + 10, before.X + 30, before.Y + 20, before.X + 230, before.Y + 170))
                   Ui.Pump(2000)
                   Assert.Equal(New Point(before.X + 200, before.Y + 150), panel.Location)
                   ' The new place is also stored in svStanbyPos.
                   Assert.Equal(panel.Location, PanicHoger.My.MySettings.Default.svStanbyPos)
                   ' アイコン・時計探して
                   Dim dialog As PanicHoger.frmOption = Ui.Options(0)
                   ' Clock mode, index 6. With the dialog on tab 2, IconSearch puts the panel at
                   ' 10,10.
                   Ui.Control(Of ComboBox)(dialog, "PanicPostion").SelectedIndex = 6
                   dialog.TabControl1.SelectedIndex = 2
                   Ui.Pump(200)
                   Ui.Press(dialog, "IconSearch")
                   Assert.Equal(New Point(10, 10), panel.Location)
                   Ui.Press(dialog, "CAN")
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitEmptiesTrashAndClearsRecentDocumentsOnlyWhenChosen()
        Ui.Run(Sub()
                   Dim share As String = Ui.DataDir ' the run's XDG_DATA_HOME
                   ' Runs twice from a fresh start, first with both exit options off and then on.
                   ' Each round rebuilds the trash and the recent-documents list.
                   For Each chosen As Boolean In {False, True}
                       Dim panel As PanicHoger.frmStanby = Ui.StartProgram()
                       ' Builds the freedesktop layout under XDG_DATA_HOME: a trashed folder in
                       ' Trash/files, its .trashinfo in Trash/info, and the list
                       ' recently-used.xbel.
                       Directory.CreateDirectory(share & "Trash/files/folder")
                       Directory.CreateDirectory(share & "Trash/info")
                       File.WriteAllText(share & "Trash/files/folder/a.txt", "a")
                       File.WriteAllText(share & "Trash/info/folder.trashinfo", "[Trash Info]")
                       File.WriteAllText(share & "recently-used.xbel", "<xbel/>")
                       panel.menuRecycled.Checked = chosen
                       panel.menuRecentDel.Checked = chosen
                       panel.menuClose.PerformClick() ' 終了
                       Ui.Pump(200)
                       Assert.True(panel.IsDisposed)
                       ' When chosen, both trash folders end empty and the list is deleted.
                       ' Otherwise one entry stays in each and the list remains.
                       Assert.Equal(If(chosen, 0, 1), Directory.GetFileSystemEntries(share & "Trash/files").Length)
                       Assert.Equal(If(chosen, 0, 1), Directory.GetFileSystemEntries(share & "Trash/info").Length)
                       Assert.Equal(Not chosen, File.Exists(share & "recently-used.xbel"))
                   Next
               End Sub)
    End Sub

    ''' <summary>The pointer over the panel's picture or clock fires the panic (type 0: the cover).</summary>
    Private Shared Sub PointAtAndExpectCover(ByVal target As Control)
        ' PointToScreen gives the control's centre in screen coordinates; half a second of pumping
        ' lets the panel react to the pointer.
        Cursor.Position = target.PointToScreen(New Point(target.Width \ 2, target.Height \ 2))
        Ui.Pump(500)
        Assert.True(Ui.Forms.frmMain.Visible)
        ' Moves the pointer off the panel, then closes the cover and puts the panel back in mode 0
        ' for later tests.
        Cursor.Position = New Point(500, 400)
        Ui.Forms.frmMain.Close()
        PanicHoger.My.MySettings.Default.svPanicPos = 0
        Ui.Forms.frmStanby.initRt()
    End Sub

    <Fact>
    Public Sub MascotModeShowsTheIconFolderPictureAndFiresUnderThePointer()
        Ui.Run(Sub()
                   Dim panel As PanicHoger.frmStanby = Ui.StartProgram()
                   Using b As New Bitmap(50, 40)
                       b.Save(Ui.DataDir & "Icon/mascot.png", Imaging.ImageFormat.Png)
                   End Using
                   ' The mascot name is looked up in the Icon folder under DataDir. Mode 5 shows
                   ' it, and initRt sizes the panel to the 50 by 40 picture.
                   PanicHoger.My.MySettings.Default.svMascotFile = "mascot.png"
                   PanicHoger.My.MySettings.Default.svPanicPos = 5
                   panel.initRt()
                   Ui.Pump(200)
                   Assert.Equal(New Size(50, 40), panel.Size)
                   Assert.Equal(50, panel.BackgroundImage.Width)
                   PanicHoger.mdPanic.PanicType = 0
                   PointAtAndExpectCover(panel)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClockModeShowsTheTimeInTheSetFontAndColourAndFiresUnderThePointer()
        Ui.Run(Sub()
                   Dim panel As PanicHoger.frmStanby = Ui.StartProgram()
                   PanicHoger.My.MySettings.Default.svClokColor = Color.Red
                   PanicHoger.My.MySettings.Default.svClokFont = New Font(FontFamily.GenericSansSerif, 20)
                   ' Mode 6 shows the clock in Label1 as hh:mm:ss, in the set colour and 20-point
                   ' font.
                   PanicHoger.My.MySettings.Default.svPanicPos = 6
                   panel.initRt()
                   Ui.Pump(300)
                   Assert.True(panel.Label1.Visible)
                   Assert.Equal(Color.Red, panel.Label1.ForeColor)
                   Assert.Equal(20, panel.Label1.Font.Size)
                   Assert.Matches("^\d\d:\d\d:\d\d$", panel.Label1.Text)
                   PanicHoger.mdPanic.PanicType = 0
                   PointAtAndExpectCover(panel.Label1)
               End Sub)
    End Sub

    <Fact>
    Public Sub TrayIconClickCyclesThePanicTypeAndItsMenuOpensTheOptions()
        Ui.Run(Sub()
                   Dim panel As PanicHoger.frmStanby = Ui.StartProgram()
                   ' The tray icon's non-public click handler is called by reflection with a
                   ' left-button event.
                   Dim click As Reflection.MethodInfo = panel.GetType().GetMethod("NotifyIcon1_MouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Dim left As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
                   ' With svClikIconChenge on, each left click moves the panic type on by one: 0
                   ' to 1, 1 to 2, then 2 back to 0, which checks menuSelect0 again.
                   For Each expected As Byte In {1, 2, 0}
                       click.Invoke(panel, {panel.NotifyIcon1, left})
                       Assert.Equal(expected, PanicHoger.mdPanic.PanicType)
                   Next
                   Assert.True(panel.menuSelect0.Checked)
                   PanicHoger.My.MySettings.Default.svClikIconChenge = False
                   ' With the option off, a click leaves the type at 0.
                   click.Invoke(panel, {panel.NotifyIcon1, left})
                   Assert.Equal(0, CInt(PanicHoger.mdPanic.PanicType))
                   PanicHoger.My.MySettings.Default.svClikIconChenge = True
                   panel.menuHelp.PerformClick() ' no help viewer here: the call must not fail
                   panel.menuOption.PerformClick()
                   Ui.Pump(200)
                   Assert.True(Ui.Forms.frmOption.Visible)
                   Ui.Forms.frmOption.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OkFromClockToBottomFiresOnlyAtTheBottomEdge()
        Ui.Run(Sub()
                   ' The panel is closed so StartProgram shows it anew. svPanicPos 6 is set after
                   ' user.config is cleared and before the panel is shown.
                   Ui.Forms.frmStanby.Close()
                   Ui.Pump(200)
                   Ui.StartProgram(Sub() PanicHoger.My.MySettings.Default.svPanicPos = 6)
                   Cursor.Position = New Point(500, 400)
                   Ui.Forms.frmMain.Close() ' the start's pointer over the clock fired it
                   Dim dialog As PanicHoger.frmOption = Ui.Options(0)
                   Ui.Control(Of ComboBox)(dialog, "PanicPostion").SelectedIndex = 1
                   Ui.LicenceKeys.Enqueue("wrong") ' the licence dialog waits a while, the pointer in the middle
                   Ui.Press(dialog, "ADV")
                   ' After OK with index 1, the pointer in the middle fires nothing. Only the last
                   ' screen row, height - 1, brings up the cover.
                   Assert.False(Ui.Forms.frmMain.Visible)
                   Cursor.Position = New Point(500, Screen.PrimaryScreen.Bounds.Height - 1)
                   Ui.Pump(300)
                   Assert.True(Ui.Forms.frmMain.Visible)
                   Cursor.Position = New Point(500, 400)
                   Ui.Forms.frmMain.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StartWithTheCover()
        Ui.Run(Sub()
                   Ui.Forms.frmStanby.Close()
                   Ui.Pump(200)
                   ' With svWallStartFlg set, the start shows the cover at once.
                   Ui.StartProgram(Sub() PanicHoger.My.MySettings.Default.svWallStartFlg = True)
                   Assert.True(Ui.Forms.frmMain.Visible)
                   Ui.Forms.frmMain.Close()
                   PanicHoger.My.MySettings.Default.svWallStartFlg = False
               End Sub)
    End Sub
End Class
