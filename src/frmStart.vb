' Shows the shareware start-up dialog and decides whether the program may run. Load compares the
' registry's License value with a key derived from the serial, and the register button accepts
' either that key or the trial words. FormClosed ends the whole application unless the shared
' touroku flag was set to True on one of those paths. The trial start date is kept encrypted under
' LicenseID: siyouYmd reads it to count days, and FormClosed writes today's date there while it is
' still empty, so the first close fixes when the trial began.
Imports System.Text
Public Class frmStart
    ''' <summary>
    ''' Key for both EncryptString and DecryptString of the LicenseID trial date, so the same value
    ''' must be used for writing and reading.
    ''' </summary>
    Private Const AngouKey As String = "ありがとう"

    Private Sub frmStart_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Errors are ignored so that closing always reaches the exit decision, even if the
        ' registry cannot be written.
        On Error Resume Next
        ' Today is recorded as the trial start only once, and later closes keep the first date.
        If GetReg("LicenseID") = String.Empty Then
            SetReg("LicenseID", EncryptString(Now().ToShortDateString, AngouKey))
        End If
        ' Without a valid key or an unexpired trial, closing this dialog terminates the whole
        ' application with End.
        If Not touroku Then
            ' Tag 1 means siyouYmd already showed the expiry message, so the trial hint is
            ' skipped.
            If Me.Tag = 1 Then
            Else
                MsgBox("空白のボックスに 試用中 または trial と入力すると利用できます。" & vbCrLf _
                        & "次の機会に是非一度お試しください。（＾－＾）", MsgBoxStyle.Exclamation)
            End If
            End
        End If
        Me.Dispose()
    End Sub

    Private Sub frmStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim _LicenseKey As String
        Dim _serialKey As String
        '起動診断
        _serialKey = SerialKey()  'シリアルキー作成
        ' The expected key is derived from the serial on every start rather than stored, so a
        ' registry value made for a different serial fails the comparison.
        _LicenseKey = LicenseKey(_serialKey) 'ライセンスキー作成
        Dim aaa As String = GetReg("License") 'レジストリからライセンスキーを取得

        If aaa = _LicenseKey Then
            touroku = True
            ' Closing from Load goes through FormClosed, which sees touroku True and only disposes
            ' the form.
            Me.Close()
        Else
            touroku = False
        End If
        TextBox1.Text = SerialKey()
        Label1.Text = "ダウンロードいただき、誠にありがとうございました。" & vbCrLf & _
                        "本ソフトはシェアウェアとなっております。" & vbCrLf & _
                        "ご利用される方はシェア登録をお願い致します｡" & vbCrLf & _
                        "※詳しくはヘルプをご参照ください。"
        Label3.Text = "ご試用される場合はライセンス入力ボックスに" & vbCrLf & _
                        "試用中 または trial と入力して登録ボタンを押して下さい。"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADV.Click
        '登録釦
        Dim _serialKey As String 'ソフト起動毎に基本的に一定のシリアルキー
        Dim _LicenseKey As String 'シリアルキーを元に作成されたライセンスキー
        ' The key is derived from the serial shown in TextBox1, which Load filled from SerialKey.
        _LicenseKey = LicenseKey(TextBox1.Text) 'ライセンスキー作成
        Select Case TextBox2.Text
            Case _LicenseKey
                touroku = True
                MsgBox("登録ありがとうございました。<(_ _)>" & vbCrLf & vbCrLf & _
                        "末永くご愛用下さいますようお願いします。", MsgBoxStyle.Information)
                ' Saved so that the next Load finds a match and skips this dialog.
                SetReg("License", TextBox2.Text)
            Case "試用中", "trial"
                ' On a valid trial, siyouYmd sets touroku itself and the Close below ends the
                ' dialog. On expiry, Tag records that its message was already shown.
                If siyouYmd().Equals(False) Then           '試用期限切れ
                    Me.Tag = 1
                    Me.Close()
                End If
            Case Else
                touroku = False
                MsgBox("ライセンスキーが一致しません。", MsgBoxStyle.Critical)
                TextBox2.Select()
                ' Leaves the dialog open for another attempt.
                Exit Sub
        End Select
        Me.Close()
    End Sub

    Private Sub MyCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyCopy.Click
        ' The reference number is prefixed with a label and a full-width space (U+3000).
        Clipboard.SetText("照会番号" & ChrW(&H3000) & TextBox1.Text)
        MsgBox("照会番号 " & TextBox1.Text & vbCrLf & _
                "クリップボードにコピーしました。" & vbCrLf & _
                "コピーされた参照番号をベクターにシェア登録する" & _
                "かまたは下記にの作者へ登録メールから作者に送信して下さい。", MsgBoxStyle.Information)
    End Sub

    Private Function siyouYmd() As Boolean
        ' Any error, such as a stored value that fails to decrypt or convert to a date, jumps to
        ' L0 and counts as expired without showing a message.
        On Error GoTo L0
        Dim BBB As Integer
        Dim SaveD As Date
        If GetReg("LicenseID") = String.Empty Then
            ' With no stored date the trial starts today. The short date string converts back to a
            ' Date at midnight, so the DateDiff below gives 0.
            SaveD = Now().ToShortDateString
            ' A first trial also resets the saved label position to the bottom-right corner of the
            ' primary screen, offset by frmMain.Label1's size. For example, a 1920x1080 screen
            ' with a 100x20 label gives (1820, 1060).
            My.Settings.svLabelPos = New Point(Screen.PrimaryScreen.Bounds.Width - frmMain.Label1.Width, Screen.PrimaryScreen.Bounds.Height - frmMain.Label1.Height)
            My.Settings.Save()
        Else
            SaveD = DecryptString(GetReg("LicenseID"), AngouKey)
        End If
        ' DateDiff by day counts day boundaries crossed. A start on day 1 checked on day 31 gives
        ' 30 and still passes; checked on day 32 it gives 31 and fails.
        BBB = DateDiff(DateInterval.Day, SaveD, Now)
        If BBB <= 30 Then
            touroku = True
            MsgBox("試用を開始します。", MsgBoxStyle.Information)
            Return True
        End If
        touroku = False
        MsgBox("試用期限が終了しました。" & vbCrLf & _
                "引続きご利用いただくにはライセンスキーが必要です。" & vbCrLf & _
                "是非この機会にシエア登録をお願いします。<(_ _)>", MsgBoxStyle.Critical)
        Return False
L0:
        Return False
    End Function

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' KeyDown runs before the pressed key is added to the text, so the caption changes only on
        ' the keystroke after the trial word is complete.
        If TextBox2.Text.Equals("試用中") Or TextBox2.Text.Equals("trial") Then
            ADV.Text = "試用"
        End If
        ' Enter moves focus to the register button rather than registering directly.
        If e.KeyCode = Keys.Enter Then
            ADV.Select()
        End If
    End Sub

    Private Sub LinkLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.Click

    End Sub
    Private Sub Mymail()
        Dim encode As Encoding = Encoding.GetEncoding("shift_jis")
        Dim subject As String = "ライセンス登録"
        Dim bodystring As String = "　" & vbCrLf & _
                                    "作品名　　" & My.Application.Info.ProductName & vbCrLf & vbCrLf & _
                                    "照会番号　" & Me.TextBox1.Text & vbCrLf & vbCrLf & _
                                    vbCrLf & "*********************************　" & vbCrLf & _
                                    "下記の登録者情報を入力して下さい。" & vbCrLf & vbCrLf & _
                                    "登録者名　" & vbCrLf & vbCrLf & _
                                    "返信用ﾒｰﾙｱﾄﾞﾚｽ　" & vbCrLf & vbCrLf & vbCrLf & _
                                    "ライセンス登録を行いたく連絡致します。"
        Dim body As String
        Dim ccstring As String = ""
        Dim bccstring As String = ""
        ' Only the body is URL-encoded, as Shift_JIS bytes; the subject is inserted unencoded.
        body = System.Web.HttpUtility.UrlEncode(bodystring, encode)

        ' Opens the default mail handler through a mailto URI, with cc and bcc left empty.
        System.Diagnostics.Process.Start(String.Format("mailto:{0}?subject={1}&body={2}&cc={3}&bcc={4}", _
                      "author@shareware.example", subject, body, ccstring, bccstring))
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Mymail()
    End Sub
End Class
