''' <summary>
''' Drives the full-screen cover of panic type 0 with real X input from xdotool. A Shift-drag cuts a
''' hole in its Region that follows the pointer until a Shift-click, and the see-through flag makes
''' that hole square. A click changes the wallpaper only when its flag is set, and the box-setting
''' mode saves its picture box bounds as the label's area. Each test runs on Ui's UI thread from
''' default settings, raises the cover with Ui.Panic(0) and closes it. Settings outlive a test, so
''' any test that changes one sets it back.
''' </summary>
Public Class CoverTests
    ''' <summary>Two wallpapers of the test's own in the INI list, read by initRt.</summary>
    Friend Shared Function TwoWallpapers() As String()
        ' Both files go in the Wall folder under DataDir, which Ui creates. Each is a solid
        ' colour, so a single pixel tells which wallpaper the cover shows.
        Dim files As String() = {Ui.DataDir & "Wall/red.png", Ui.DataDir & "Wall/green.png"}
        Dim colors As Color() = {Color.Red, Color.Green}
        For i As Integer = 0 To 1
            Using b As New Bitmap(64, 48)
                Using g As Graphics = Graphics.FromImage(b)
                    g.Clear(colors(i))
                End Using
                b.Save(files(i), Imaging.ImageFormat.Png)
            End Using
            ' LIST0 and LIST1 name the files and CUT gives their count, 2. initRt re-reads the
            ' list, so it must come after these writes.
            PanicHoger.mdINI.SetINI("Wall", "LIST" & i, files(i))
        Next
        PanicHoger.mdINI.SetINI("Wall", "CUT", "2")
        Ui.Forms.frmStanby.initRt()
        Return files
    End Function

    Friend Shared Function Shade(ByVal cover As PanicHoger.frmMain) As Color
        ' Any pixel of a solid wallpaper gives its colour; the cast throws if the background is
        ' not a Bitmap.
        Return CType(cover.BackgroundImage, Bitmap).GetPixel(1, 1)
    End Function

    <Fact>
    Public Sub ShiftDragCutsAHoleThatFollowsThePointerUntilShiftClick()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Ui.Panic(0)
                   Dim cover As PanicHoger.frmMain = Ui.Forms.frmMain
                   Assert.True(cover.Visible)
                   Assert.Equal(Screen.PrimaryScreen.Bounds, cover.Bounds)
                   ' With Shift held, the button goes down at 200,200 and drags to 300,300. So
                   ' 250,250 falls in the hole and 100,100 stays covered.
                   Ui.Xdo("mousemove 200 200 keydown shift mousedown 1 mousemove 250 250 mousemove 300 300")
                   Assert.False(cover.Region.IsVisible(250, 250))
                   Assert.True(cover.Region.IsVisible(100, 100))
                   Ui.Xdo("keyup shift mouseup 1")
                   ' Once released, the hole moves with the pointer: it now holds 550,450 and no
                   ' longer 250,250.
                   Ui.Xdo("mousemove 600 500")
                   Assert.False(cover.Region.IsVisible(550, 450))
                   Assert.True(cover.Region.IsVisible(250, 250))
                   ' A Shift-click ends the hole: Region goes back to Nothing and the whole cover
                   ' shows again.
                   Ui.Xdo("keydown shift click 1 keyup shift")
                   Assert.Null(cover.Region)
                   cover.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SquareHoleWithToukaFlg()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   ' initRt must re-read the flag before the panic; both are undone at the end for
                   ' later tests.
                   PanicHoger.My.MySettings.Default.svToukaFlg = True
                   Ui.Forms.frmStanby.initRt()
                   Ui.Panic(0)
                   Dim cover As PanicHoger.frmMain = Ui.Forms.frmMain
                   Ui.Xdo("mousemove 200 200 keydown shift mousedown 1 mousemove 250 250 mousemove 300 300")
                   ' A corner of the box lies outside an ellipse, inside a square.
                   Assert.False(cover.Region.IsVisible(203, 203))
                   Ui.Xdo("mouseup 1 keyup shift")
                   cover.Close()
                   PanicHoger.My.MySettings.Default.svToukaFlg = False
                   Ui.Forms.frmStanby.initRt()
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickChangesWallpaperOnlyWithTheFlag()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   TwoWallpapers()
                   Ui.Panic(0)
                   Dim cover As PanicHoger.frmMain = Ui.Forms.frmMain
                   ' The cover opens on the first list entry, red, and a plain click keeps it
                   ' while the flag is off.
                   Assert.Equal(Color.Red.ToArgb(), Shade(cover).ToArgb())
                   Ui.Xdo("mousemove 400 300 click 1")
                   Assert.Equal(Color.Red.ToArgb(), Shade(cover).ToArgb())
                   PanicHoger.My.MySettings.Default.svWallClickChengeFlg = True
                   Ui.Xdo("click 1")
                   ' With the flag on, a click moves to the next entry, green.
                   Assert.Equal(Color.Green.ToArgb(), Shade(cover).ToArgb())
                   PanicHoger.My.MySettings.Default.svWallClickChengeFlg = False
                   cover.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SeeThroughBoxBoundsBecomeTheLabelArea()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim options As PanicHoger.frmOption = Ui.Forms.frmOption
                   options.Show()
                   options.TabControl1.SelectedTab = options.TabPage3
                   ' Button1 on TabPage3 shows the cover in the box-setting mode, Tag 2, whose
                   ' picture box is resizable.
                   options.Button1.PerformClick()
                   Ui.Pump(300)
                   Dim cover As PanicHoger.frmMain = Ui.Forms.frmMain
                   Assert.Equal(2, CInt(cover.Tag))
                   Assert.IsType(Of PanicHoger.ResizablePictureBox)(cover.PictureBox1)
                   ' Setting the box's bounds stores its position and size in the settings, as the
                   ' asserts show.
                   cover.PictureBox1.Bounds = New Rectangle(120, 80, 200, 150)
                   Assert.Equal(New Point(120, 80), PanicHoger.My.MySettings.Default.svLabelPos)
                   Assert.Equal(New Size(200, 150), PanicHoger.My.MySettings.Default.svLabelSize)
                   cover.Close()
                   ' The next normal panic places Label1 at those stored bounds.
                   Ui.Panic(0)
                   Assert.Equal(New Rectangle(120, 80, 200, 150), Ui.Forms.frmMain.Label1.Bounds)
                   Ui.Forms.frmMain.Close()
               End Sub)
    End Sub
End Class
