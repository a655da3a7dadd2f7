''' <summary>
''' Checks a fresh start: with the panel closed first, Ui's 'trial' answer sets touroku and shows
''' its message. The panel, the tray icon with its icon, and menuSelect0 for type 0 then come up.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsStandbyPanelAndTrayIconAfterTrial()
        Ui.Run(Sub()
                   Ui.Forms.frmStanby.Close()
                   Ui.Pump(200)
                   Ui.Said.Clear()
                   Dim panel As PanicHoger.frmStanby = Ui.StartProgram()
                   Assert.True(PanicHoger.mdSerial.touroku)
                   Assert.Contains("試用を開始します。", Ui.Said)
                   Assert.True(panel.Visible)
                   Assert.True(panel.NotifyIcon1.Visible)
                   Assert.NotNull(panel.NotifyIcon1.Icon)
                   Assert.True(panel.menuSelect0.Checked)
               End Sub)
    End Sub
End Class
