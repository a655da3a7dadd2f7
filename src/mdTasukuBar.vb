''' <summary>
''' Hides or shows the taskbar's rebar area by finding the Shell_TrayWnd window and its
''' ReBarWindow32 child, then passing rsw straight to ShowWindow.
''' </summary>
Module mdTasukuBar
    Private Declare Auto Function FindWindow Lib "USER32.DLL" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Private Declare Auto Function FindWindowEx Lib "user32.dll" (ByVal hWnd1 As IntPtr, ByVal hWnd2 As IntPtr, ByVal lpsz1 As String, ByVal lpsz2 As String) As IntPtr
    Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Integer
    Private Const SW_MINIMIZE As Integer = 6
    Private Const SW_RESTORE As Integer = 9
    Public Sub TasukuBar(ByVal rsw As Integer)
        ' Mono fails to hand back the Nothing window names after the calls.
        On Error Resume Next
        Dim h As Integer = FindWindow("Shell_TrayWnd", Nothing)
        Dim h2 As Integer = FindWindowEx(h, 0, "ReBarWindow32", Nothing)
        ' rsw is used as given; the module's SW_MINIMIZE and SW_RESTORE constants are the values
        ' it defines.
        ShowWindow(h2, rsw)
    End Sub
End Module
