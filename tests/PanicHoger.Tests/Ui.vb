Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs the program's forms on one UI thread, as the program does, answers its
''' message boxes with their first button and its licence dialog with the queued keys, then 'trial'.
''' </summary>
Friend Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    ''' <summary>The texts of the message boxes the program showed.</summary>
    Friend ReadOnly Said As New List(Of String)
    ''' <summary>Keys to type into the licence dialog before 'trial'.</summary>
    Friend ReadOnly LicenceKeys As New Queue(Of String)
    Friend DataDir As String

    Friend ReadOnly Property Forms As PanicHoger.My.MyProject.MyForms
        Get
            Return PanicHoger.My.MyProject.Forms
        End Get
    End Property

    Friend Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(AddressOf Loop_) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.WaitOne()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    Private Sub Loop_()
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler answer.Tick, AddressOf Answer_
        answer.Start()
        ' The program keeps its files in a folder of its own for the tests (initRt: MyDir).
        DataDir = IO.Path.Combine(IO.Path.GetTempPath(), "PanicHogerTests" & Process.GetCurrentProcess().Id) & "/"
        IO.Directory.CreateDirectory(DataDir & "Wall")
        IO.Directory.CreateDirectory(DataDir & "Icon")
        PanicHoger.mdINI.MyDir = DataDir
        ' My.Settings' user.config too (Mono keeps it under XDG_DATA_HOME), and the trash.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", DataDir)
        For Each a As Action In work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    Private Sub Answer_(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
                Said.Add(CStr(f.GetType().GetField("msgbox_text", flags).GetValue(f)))
                Click(CType(f.GetType().GetField("buttons", flags).GetValue(f), Button())(0))
            ElseIf TypeOf f Is PanicHoger.frmStart AndAlso f.Visible Then
                Control(Of TextBox)(f, "TextBox2").Text = If(LicenceKeys.Count > 0, LicenceKeys.Dequeue(), "trial")
                Click(Control(Of Button)(f, "ADV"))
            End If
        Next
    End Sub

    ''' <summary>Clicks after this tick, so that a dialog the click opens is answered too.</summary>
    Private Sub Click(ByVal target As Button)
        target.BeginInvoke(New Action(AddressOf target.PerformClick))
    End Sub

    ''' <summary>A form's control, Friend or Private.</summary>
    Friend Function Control(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>Raises a control's event the way WinForms does (OnKeyDown, OnDragDrop, ...).</summary>
    Friend Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
        Pump(100)
    End Sub

    ''' <summary>Lets the UI thread handle its messages and timers for a while.</summary>
    Friend Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>Runs xdotool and gives its exit code (its output is not wanted).</summary>
    Friend Function XdoTool(ByVal args As String) As Integer
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return p.ExitCode
    End Function

    ''' <summary>Real X input (keys, pointer, buttons) through xdotool, then its handling.</summary>
    Friend Sub Xdo(ByVal args As String)
        XdoTool(args)
        Pump(150)
    End Sub

    ''' <summary>Another X program's window (xclock), mapped, with the given title.</summary>
    Friend Function OtherWindow(ByVal title As String) As Process
        Dim clock As Process = Process.Start("xclock", "-title """ & title & """ -geometry 80x80+600+400")
        Xdo("search --sync --onlyvisible --name """ & title & """")
        Return clock
    End Function

    Friend Function Shown(ByVal title As String) As Boolean
        Return XdoTool("search --onlyvisible --name """ & title & """") = 0
    End Function

    ''' <summary>The options dialog (My.Forms' frmOption) shown on the given tab.</summary>
    Friend Function Options(ByVal page As Integer) As PanicHoger.frmOption
        Dim dialog As PanicHoger.frmOption = Forms.frmOption
        dialog.Show()
        dialog.TabControl1.SelectedIndex = page
        Pump(200)
        Return dialog
    End Function

    ''' <summary>Clicks a dialog's button, Friend or Private.</summary>
    Friend Sub Press(ByVal dialog As Form, ByVal name As String)
        Control(Of Button)(dialog, name).PerformClick()
        Pump(200)
    End Sub

    ''' <summary>The pointer at the top edge, where the standby panel fires the panic.</summary>
    Friend Sub Panic(ByVal type As Byte)
        PanicHoger.mdPanic.PanicType = type
        PanicHoger.mdPanic.PanicPos = 0
        Forms.frmStanby.Tag = 0
        Cursor.Position = New Point(300, 0)
        Pump(500)
        Cursor.Position = New Point(300, 300)
        Pump(300)
    End Sub

    ''' <summary>
    ''' The program's start (My.Forms' frmStanby), answered 'trial' as every run is, from default
    ''' settings and an empty INI; a panel already shown is kept and re-reads them (initRt).
    ''' </summary>
    Friend Function StartProgram(Optional ByVal settings As Action = Nothing) As PanicHoger.frmStanby
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not TypeOf f Is PanicHoger.frmStanby Then f.Close()
        Next
        Pump(100)
        ' A new user's settings: no user.config yet.
        For Each config As String In IO.Directory.GetFiles(DataDir, "user.config", IO.SearchOption.AllDirectories)
            IO.File.Delete(config)
        Next
        PanicHoger.My.MySettings.Default.Reload()
        If settings IsNot Nothing Then settings()
        IO.File.Delete(DataDir & PanicHoger.mdINI.iniFilePath)
        PanicHoger.mdPanic.minicon = False
        Dim panel As PanicHoger.frmStanby = Forms.frmStanby
        If panel.Visible Then panel.initRt() Else panel.Show()
        Pump(200)
        ' Mono keeps Shift down until one of its windows sees it released.
        Dim centre As Point = panel.PointToScreen(New Point(panel.Width \ 2, panel.Height \ 2))
        Xdo(String.Format("mousemove {0} {1} keydown shift keyup shift", centre.X, centre.Y))
        Return panel
    End Function
End Module
