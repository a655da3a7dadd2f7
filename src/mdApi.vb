''' <summary>
''' Declares Win32 entry points from user32 and shell32, together with the message, hit-test,
''' z-order and flag constants they take. Window handles and pointer arguments are passed as
''' Integer. HWND_TOPMOST and the SWP flags are the values SetWindowPos expects. WM_SYSCOMMAND and
''' SC_TASKLIST are the second and third SendMessage arguments, as their own comments state.
''' SendMessage is bound to the wide-character SendMessageW, while SHEmptyRecycleBin uses the ANSI
''' SHEmptyRecycleBinA for its path string.
''' </summary>
Module mdApi
    Public Declare Function WindowFromPoint Lib "user32" (ByVal xPoint As Integer, ByVal yPoint As Integer) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Integer) As Integer
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageW" (ByVal hWnd As Integer, ByVal MSG As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Sub ReleaseCapture Lib "User32.dll" ()
    Public Declare Function SetWindowPos Lib "user32.dll" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, _
        ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As UInteger

    Public Const WM_CLOSE As Integer = &H10
    Public Const WM_QUIT As Integer = &H12
    Public Const WM_SYSCOMMAND As Integer = &H112 '関数SendMessageの第2引数で使う定数
    Public Const SC_TASKLIST As Integer = &HF130 '関数SendMessageの第3引数で使う定数
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1

    Public Const HTCAPTION As Integer = 2

    Public Const HWND_TOPMOST As Integer = -1
    Public Const SWP_NOSIZE As Integer = &H1
    Public Const SWP_NOMOVE As Integer = &H2
    Public Const SWP_NOOWNERZORDER As Integer = &H200
    Public Const SHARD_PATH As Integer = 2
    Public Declare Sub SHAddToRecentDocs Lib "shell32" Alias "SHAddToRecentDocs" (ByVal uFlags As Integer, ByVal pv As Integer)
    Public Declare Function SHEmptyRecycleBin Lib "shell32" Alias "SHEmptyRecycleBinA" (ByVal hWnd As Integer, ByVal pszRootPath As String, ByVal dwFlags As Integer) As Integer
End Module
