Module mdEmuWin
    Public Declare Function EnumWindows Lib "user32" (ByVal lpEnumFunc As EnumerateWindowsCallback, ByVal lParam As Integer) As Integer
    Private Declare Auto Function GetWindowText Lib "user32" (ByVal hWnd As IntPtr, ByVal lpString As System.Text.StringBuilder, ByVal nMaxCount As Integer) As Integer
    Private Declare Function IsWindowVisible Lib "user32" (ByVal hWnd As IntPtr) As Integer
    Public Declare Function GetWindow Lib "user32" (ByVal hwd As Integer, ByVal cmd As Integer) As Integer
    Public Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    Private Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Long) As Integer

    Public Delegate Function EnumerateWindowsCallback(ByVal hWnd As IntPtr, ByVal lParam As Integer) As Integer
    Private JogaiName() As String
    Friend sw As Byte
    Private jcut As Integer
    Private Const PROCESS_VM_READ As Long = 16
    Private Const GW_OWNER = 4

    ''' <summary>
    ''' This is the EnumWindows callback. Returning nonzero keeps the enumeration going, so every
    ''' top-level window is visited.
    ''' </summary>
    Public Function EnumerateWindows(ByVal hWnd As IntPtr, ByVal lParam As Integer) As Integer
        Dim stringBuilder As New System.Text.StringBuilder(4096)
        Dim i As Integer
        Dim item As System.Windows.Forms.ListViewItem
        Dim process As System.Diagnostics.Process
        Dim procId As Integer
        Dim jSelect As Long
        Dim fileInfo As System.IO.FileInfo
        Dim fileIcon As System.Drawing.Icon
        Dim subItems() As String
        ' A process or module that can't be read (elevated, other bitness, a remote X client) must
        ' not throw out of this callback: the window is still listed, with the default icon.
        On Error Resume Next
        ' Pumps messages once per window so the UI keeps responding during enumeration.
        Application.DoEvents()
        ' The exclusion list is read from the INI once per enumeration (frmClose_Load resets sw).
        ' A missing CUT counts as no entries.
        If sw = 0 Then
            jcut = Val(GetINI("JOGAI", "CUT"))
            ReDim JogaiName(0 To jcut + 1)
            If jcut > 0 Then
                For i = 0 To jcut - 1
                    JogaiName(i) = GetINI("JOGAI", "J" & i)
                Next i
            End If
            sw = 1
        End If
        ' GetWindowText returns the title length, so untitled windows fail here. Owned windows are
        ' skipped.
        If IsWindowVisible(hWnd) AndAlso GetWindow(hWnd, GW_OWNER) = 0 AndAlso GetWindowText(hWnd, stringBuilder, 4096) AndAlso Not Left(stringBuilder.ToString, 7) = "Program" Then
            jSelect = 0
            If jcut > 0 Then
                For i = 0 To jcut - 1
                    ' This is a prefix match, and an empty entry matches every title.
                    If Left(stringBuilder.ToString, Len(JogaiName(i))) = JogaiName(i) Then
                        jSelect = 1
                        Exit For
                    End If
                Next
            End If
            If jSelect = 0 Then
                With frmClose
                    GetWindowThreadProcessId(hWnd, procId)
                    process = System.Diagnostics.Process.GetProcessById(procId)
                    ' MainModule throws when the process's modules cannot be read; On Error then
                    ' leaves fileInfo Nothing and the icon WinLogo.
                    fileInfo = New System.IO.FileInfo(process.MainModule.FileName)
                    ' アプリケーションにより関連付けられたアイコンの取得
                    fileIcon = System.Drawing.SystemIcons.WinLogo
                    subItems = New String() {stringBuilder.ToString, hWnd, procId}
                    item = New System.Windows.Forms.ListViewItem(subItems, 1)
                    If Not .ImageList2.Images.ContainsKey(fileInfo.Extension) Then
                        fileIcon = System.Drawing.Icon.ExtractAssociatedIcon(fileInfo.FullName)
                        .ImageList2.Images.Add(.ListView1.Items.Count, fileIcon)
                    End If
                    ' The key is the item count before the add, which is the same key an image was
                    ' added under in this pass.
                    item.ImageKey = .ListView1.Items.Count
                    .ListView1.Items.Add(item)
                End With
            End If
        End If
        Return -1
    End Function
End Module
