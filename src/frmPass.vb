''' <summary>
''' Shows a password prompt. Pressing Enter compares the typed text with the stored password,
''' decrypted with the key "panic". On a match, frmClose is shown and this form closes. On a
''' mismatch, the box is cleared; if svPassCountOut is on, the third failure sets frmClose.Tag to 2
''' before showing frmClose. Holding Ctrl and Alt together on any key locks the workstation.
''' </summary>
Public Class frmPass
    ''' <summary>
    ''' Failed attempts since the last match; it only grows while svPassCountOut is on and is reset
    ''' only on success.
    ''' </summary>
    Dim loginCount As Byte

    Public Declare Function LockWorkStation Lib "user32.dll" () As Integer

    Private Sub frmPass_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub frmPass_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Both modifier flags must be set, so Ctrl+Alt plus any key locks the session.
        If e.Control And e.Alt Then
            LockWorkStation()
            Exit Sub
        End If
    End Sub
    Private Sub frmPass_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub
    Private Sub PassText_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PassText.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim strPass As String

        ' Errors in any later statement of this handler are skipped, so a failing decrypt or UI
        ' call never stops the check.
        On Error Resume Next

        'パスワードを読み込み
        ' An empty setting is the empty password, as in the options; a stored value that does not
        ' decrypt leaves strPass Nothing, which matches no entry.
        If My.Settings.svPassWord = "" Then strPass = "" Else strPass = DecryptString(My.Settings.svPassWord, "panic")

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                If strPass IsNot Nothing AndAlso PassText.Text = strPass Then
                    frmClose.Show()
                    loginCount = 0
                    Me.Close()
                Else
                    Application.DoEvents()
                    Me.Text = "パスワードが一致しません。"
                    If My.Settings.svPassCountOut = True Then
                        '３回正誤を間違えるとアプリ終了
                        loginCount = loginCount + 1
                        ' With counting on, the first two misses only clear the box; the third
                        ' makes loginCount 3 and starts the full shutdown.
                        If loginCount >= 3 Then
                            Me.Text = "☆一括終了されます。☆"
                            MsgBox("パスワードが一致しません。" & vbNewLine & "アプリケーションが一括終了されます。", MsgBoxStyle.Critical)
                            ' Tag is set before frmClose is shown, so the value is already in
                            ' place when that form opens.
                            frmClose.Tag = 2
                            Me.Close()
                            frmClose.Show()
                        Else
                            PassText.Text = vbNullString
                            PassText.Focus()
                        End If
                    Else
                        PassText.Text = vbNullString
                        PassText.Focus()
                    End If
                End If
        End Select
    End Sub
    Private Sub frmPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームを最上位に
        Me.TopLevel = True
    End Sub
End Class
