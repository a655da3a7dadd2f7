Imports System.Text
''' <summary>
''' Reads and writes settings in an INI file kept in the user's AppData PanicHoger folder, using the
''' ANSI Win32 private-profile functions. Each routine rebuilds the full path from MyDir and
''' iniFilePath at call time, so a change to MyDir redirects every later read and write. Reads fall
''' back to an empty string or zero when the section or key is absent.
''' </summary>
Module mdINI
#Region "宣言"
    Public Const iniFilePath As String = "PanicHoger.ini"
    Private Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileInt Lib "KERNEL32.DLL" Alias "GetPrivateProfileIntA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
#End Region
    'AppDataフォルダ内のiniファイル保存先フォルダを取得
    Public MyDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PanicHoger\"

    Public Sub SetINI(ByVal AppName As String, ByVal KeyName As String, ByVal Value As String)
        ' Mono writes, then fails to hand back a Nothing key or value: the write stands.
        On Error Resume Next
        Dim IniFileName As String = MyDir & iniFilePath
        ' The API's return value is not checked, and with On Error Resume Next in effect a failed
        ' write leaves no trace for the caller.
        WritePrivateProfileString(AppName, KeyName, Value, IniFileName)

    End Sub

    Public Function GetINI(ByVal AppName As String, ByVal KeyName As String) As String
        Dim sb As StringBuilder = New StringBuilder(1024)
        Dim DefString As String = ""
        Dim IniFileName As String = MyDir & iniFilePath
        ' The API copies at most nSize minus one characters plus a terminator, so values longer
        ' than 1023 characters come back cut short.
        GetPrivateProfileString(AppName, KeyName, DefString, sb, sb.Capacity, IniFileName)
        Return sb.ToString()
    End Function

    Public Function GetIniInt(ByVal AppName As String, ByVal KeyName As String) As Integer
        Dim DefInt As Integer = 0

        Dim IniFileName As String = MyDir & iniFilePath
        ' A missing key yields DefInt, so a stored zero and an absent key look the same to
        ' callers.
        Return GetPrivateProfileInt(AppName, KeyName, DefInt, IniFileName)
    End Function

End Module
