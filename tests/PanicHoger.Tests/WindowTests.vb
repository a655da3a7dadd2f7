''' <summary>
''' Drives the panic actions against real windows opened by Ui.OtherWindow. Panic 1 hides a window
''' and a second panic 1 shows it again, panic 2 closes every listed window, and the close list
''' shows titles with icons and writes exclusions into the INI. The tests use Finally or exit waits
''' so their helper processes end with the test.
''' </summary>
Public Class WindowTests
    <Fact>
    Public Sub MinimizeThenRestoreWithMouseKirikae()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim clock As Process = Ui.OtherWindow("Minimize Me")
                   Try
                       ' Two panics of the same kind toggle the window: the first hides it, the
                       ' second brings it back.
                       Ui.Panic(1)
                       Assert.False(Ui.Shown("Minimize Me"))
                       Ui.Panic(1)
                       Assert.True(Ui.Shown("Minimize Me"))
                   Finally
                       clock.Kill()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseAllSendsCloseToEveryListedWindow()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim clock As Process = Ui.OtherWindow("Close Me")
                   ' A window whose process can't be read here (a client on another machine) is listed too.
                   Dim remote As Process = Ui.OtherWindow("Close Me Too")
                   ' xprop replaces the window's _NET_WM_PID with a fixed value, so the close must
                   ' reach the window without relying on that property.
                   Process.Start("xprop", "-name ""Close Me Too"" -f _NET_WM_PID 32c -set _NET_WM_PID 4000000").WaitForExit()
                   Ui.Panic(2)
                   ' Both processes must exit within 3000 ms, including the one whose PID property
                   ' was replaced.
                   Assert.True(clock.WaitForExit(3000))
                   Assert.True(remote.WaitForExit(3000))
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowListShowsTitleWithIconAndLeavesOutAnAddedExclusion()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim clock As Process = Ui.OtherWindow("List Me")
                   Try
                       PanicHoger.mdPanic.PanicType = 0
                       ' It opens where it was last moved to.
                       PanicHoger.My.MySettings.Default.svClosePos = New Point(50, 60)
                       Dim list As PanicHoger.frmClose = Ui.Forms.frmClose
                       list.Show()
                       Ui.Pump(200)
                       Assert.Equal(New Point(50, 60), list.Location)
                       ' Single fails the test if the title is missing or listed more than once.
                       Dim item As ListViewItem = list.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "List Me")
                       Assert.True(list.ImageList2.Images.ContainsKey(item.ImageKey))
                       item.Selected = True
                       list.memJogai.PerformClick()
                       ' CUT counts the exclusions, so the newest one is the last J key: with CUT
                       ' at 3 it reads J2, which must contain the title.
                       Assert.Contains("List Me", PanicHoger.mdINI.GetINI("JOGAI", "J" & (Val(PanicHoger.mdINI.GetINI("JOGAI", "CUT")) - 1)))
                       list.Close()
                       ' With minicon cleared, a panic 1 must leave the newly excluded window
                       ' shown.
                       PanicHoger.mdPanic.minicon = False
                       Ui.Panic(1)
                       Assert.True(Ui.Shown("List Me"))
                   Finally
                       clock.Kill()
                   End Try
               End Sub)
    End Sub
End Class
