''' <summary>
''' Holds shared flags and launches, or brings forward, an external program whose path comes from
''' My.Settings. OpenApp starts the program only while AppOpenHwnd is zero, records its main window
''' handle there and pins that window topmost; later calls just raise the existing window. p_Exited
''' runs on the form's thread through SynchronizingObject and resets the handle, so the next OpenApp
''' starts a fresh instance.
''' </summary>
Module mdPanic
    Public PanicType As Byte
    Public WallCount As Byte
    Public WallFile As String
    Public WallMax As Integer
    Public PanicPos As Byte
    Public PassFlg As Boolean
    Public HoleType As Byte
    Public AppOpenHwnd As Integer
    Public minicon As Boolean
    Public clipflg As Boolean
    Public Sub OpenApp(ByVal frm As System.Windows.Forms.Form)
        On Error GoTo jiko
        If AppOpenHwnd > 0 Then
            SetWindowPos(AppOpenHwnd, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOOWNERZORDER)
            SetForegroundWindow(AppOpenHwnd)
            Exit Sub
        End If
        Dim file As String = My.Settings.svOpenAppName
        Dim p As System.Diagnostics.Process = New System.Diagnostics.Process
        Dim inf As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
        With inf
            .FileName = file
            .CreateNoWindow = True
            .WindowStyle = ProcessWindowStyle.Normal
        End With
        p.StartInfo = inf
        p.SynchronizingObject = frm
        AddHandler p.Exited, AddressOf p_Exited
        p.EnableRaisingEvents = True
        p.Start()
        ' Waiting for input idle gives the process time to create its main window, so
        ' MainWindowHandle is set before it is read.
        p.WaitForInputIdle()
        AppOpenHwnd = p.MainWindowHandle
        SetWindowPos(p.MainWindowHandle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE Or SWP_NOOWNERZORDER)
        SetForegroundWindow(p.MainWindowHandle)
        Exit Sub
jiko:
        ' Any failure clears the handle so the next call tries a new launch.
        AppOpenHwnd = 0
    End Sub
    Public Sub p_Exited(ByVal sender As Object, ByVal e As System.EventArgs)
        AppOpenHwnd = 0
    End Sub
End Module
