''' <summary>
''' Tests the licence dialog, frmStart, which Ui answers with queued keys and then 'trial'. A wrong
''' key is refused before the trial starts, and the reference number has four groups of four and is
''' copied with its label. An expired trial ends the program; that test runs the program as a
''' separate mono process and types into it with xdotool.
''' </summary>
Public Class LicenceTests
    <Fact>
    Public Sub WrongKeyIsRefusedAndTheDialogStaysUntilTrial()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   PanicHoger.mdSerial.touroku = False
                   PanicHoger.mdPanic.PanicType = 0
                   Ui.Said.Clear()
                   Ui.LicenceKeys.Enqueue("1234-5678-9ABC-DEF0")
                   ' With touroku off, closing frmClose brings up the licence dialog. The queued
                   ' wrong key gives the mismatch message, then 'trial' starts the trial and sets
                   ' touroku.
                   Ui.Forms.frmClose.Show()
                   Ui.Forms.frmClose.Close()
                   Assert.Equal({"ライセンスキーが一致しません。", "試用を開始します。"}, Ui.Said.ToArray())
                   Assert.True(PanicHoger.mdSerial.touroku)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReferenceNumberComesFromTheMacAddressAndCopyPutsItOnTheClipboard()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim number As String = PanicHoger.mdSerial.SerialKey()
                   Assert.Matches("^[0-9A-Z]{4}(-[0-9A-Z]{4}){3}$", number)
                   Dim start As PanicHoger.frmStart = Ui.Forms.frmStart
                   ' Once the dialog is shown, its MyCopy button is clicked. The clipboard then
                   ' holds 照会番号, an ideographic space U+3000 and the number.
                   AddHandler start.Shown, Sub() Ui.Control(Of Button)(start, "MyCopy").PerformClick()
                   PanicHoger.mdSerial.touroku = False
                   start.ShowDialog()
                   Assert.Equal("照会番号" & ChrW(&H3000) & number, Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub ExpiredTrialEndsTheProgram()
        ' A test's own call dates the trial back 31 days, and puts the date back after; the
        ' program runs as its own process.
        Dim trialStart As String = PanicHoger.mdSerial.GetReg("LicenseID")
        PanicHoger.mdSerial.SetReg("LicenseID", PanicHoger.mdSerial.EncryptString(Now.AddDays(-31).ToShortDateString, "ありがとう"))
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", "PanicHoger.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            ' The dialog opens at the screen's centre with 登録 focused: Tab to the key box.
            For i As Integer = 1 To 3
                ' Each round waits up to six seconds for the program to exit. Otherwise it types
                ' 'trial' into the key box and presses Return three times to pass the boxes that
                ' follow, for at most three rounds.
                If program.WaitForExit(6000) Then Exit For
                Ui.XdoTool("mousemove 512 384 key Tab type trial")
                Ui.XdoTool("key Return sleep 0.3 key Return sleep 1 key Return")
            Next
            Assert.True(program.HasExited)
        Finally
            If Not program.HasExited Then program.Kill()
            ' Puts the saved start date back, or today's if none was stored, so later runs are not
            ' expired.
            PanicHoger.mdSerial.SetReg("LicenseID", If(trialStart, PanicHoger.mdSerial.EncryptString(Now.ToShortDateString, "ありがとう")))
        End Try
    End Sub
End Class
