Imports System.IO

''' <summary>The cover's keys and the password dialog they lead to.</summary>
Public Class KeyTests
    ''' <summary>
    ''' Raises the cover with panic type 0, then puts the pointer on its middle, 400,300, before any
    ''' key is sent.
    ''' </summary>
    Private Shared Function Cover() As PanicHoger.frmMain
        Ui.Panic(0)
        Ui.Xdo("mousemove 400 300")
        Return Ui.Forms.frmMain
    End Function

    <Fact>
    Public Sub EscClosesEveryListedApplicationAndTheCover()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   ' An xclock window stands for an application that Escape must close;
                   ' OtherWindow returns once the window is mapped.
                   Dim clock As Process = Ui.OtherWindow("Escape Me")
                   Dim shown As PanicHoger.frmMain = Cover()
                   Ui.Xdo("mousemove 400 300 key Escape")
                   Ui.Pump(500)
                   ' Escape makes the other program exit within three seconds and disposes the
                   ' cover.
                   Assert.True(clock.WaitForExit(3000))
                   Assert.True(shown.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub TabOpensTheSetApplication()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim marker As String = Ui.DataDir & "opened"
                   Dim app As String = Ui.DataDir & "app.sh"
                   ' The set application is a shell script that only creates a marker file, so the
                   ' file's existence proves Tab launched it. chmod makes the script executable,
                   ' and the one-second pump gives it time to run.
                   File.WriteAllText(app, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
                   Process.Start("chmod", "+x " & app).WaitForExit()
                   PanicHoger.My.MySettings.Default.svOpenAppName = app
                   Dim shown As PanicHoger.frmMain = Cover()
                   Ui.Xdo("key Tab")
                   Ui.Pump(1000)
                   Assert.True(File.Exists(marker))
                   shown.Close()
               End Sub)
    End Sub

    Private Shared Function PasswordDialog(ByVal countOut As Boolean) As PanicHoger.frmPass
        ' The password "pw" is stored encrypted with the key "panic". With PassFlg on, the key a
        ' on the cover brings up frmPass.
        PanicHoger.My.MySettings.Default.svPassWord = PanicHoger.mdSerial.EncryptString("pw", "panic")
        PanicHoger.My.MySettings.Default.svPassCountOut = countOut
        PanicHoger.mdPanic.PassFlg = True
        Cover()
        Ui.Xdo("key a")
        Assert.True(Ui.Forms.frmPass.Visible)
        Return Ui.Forms.frmPass
    End Function

    Private Shared Sub Type(ByVal dialog As PanicHoger.frmPass, ByVal text As String)
        ' The dialog acts on Enter, so the text is set first and then OnKeyDown with Return is
        ' raised on the box.
        dialog.PassText.Text = text
        Ui.Raise(dialog.PassText, "OnKeyDown", New KeyEventArgs(Keys.Return))
    End Sub

    <Fact>
    Public Sub RightPasswordOpensTheWindowListAndAWrongOneSaysSo()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim dialog As PanicHoger.frmPass = PasswordDialog(False)
                   Type(dialog, "no")
                   ' A wrong entry leaves the dialog open with the mismatch message as its title.
                   Assert.Equal("パスワードが一致しません。", dialog.Text)
                   ' A stored value that does not decrypt matches nothing, not even an empty entry.
                   Dim stored As String = PanicHoger.My.MySettings.Default.svPassWord
                   PanicHoger.My.MySettings.Default.svPassWord = "damaged"
                   Type(dialog, "")
                   Assert.False(dialog.IsDisposed)
                   PanicHoger.My.MySettings.Default.svPassWord = stored
                   ' The right entry disposes the dialog and shows frmClose.
                   Type(dialog, "pw")
                   Assert.True(dialog.IsDisposed)
                   Assert.True(Ui.Forms.frmClose.Visible)
                   Ui.Forms.frmClose.Close()
                   Ui.Forms.frmMain.Close()
                   ' PassFlg is module state that later tests share, so it is turned back off.
                   PanicHoger.mdPanic.PassFlg = False
               End Sub)
    End Sub

    <Fact>
    Public Sub ThirdWrongPasswordClosesEveryApplicationWithCountOut()
        Ui.Run(Sub()
                   Ui.StartProgram()
                   Dim clock As Process = Ui.OtherWindow("Count Me Out")
                   Dim dialog As PanicHoger.frmPass = PasswordDialog(True)
                   Type(dialog, "one")
                   Type(dialog, "two")
                   ' Two wrong entries leave the other application running. Said is cleared so
                   ' that the third entry's message is checked alone.
                   Assert.False(clock.HasExited)
                   Ui.Said.Clear()
                   Type(dialog, "three")
                   Ui.Pump(500)
                   ' With count-out set, the third wrong entry shows the message joined by a line
                   ' break and closes the other application.
                   Assert.Contains("パスワードが一致しません。" & vbNewLine & "アプリケーションが一括終了されます。", Ui.Said)
                   Assert.True(clock.WaitForExit(3000))
                   PanicHoger.mdPanic.PassFlg = False
               End Sub)
    End Sub
End Class
