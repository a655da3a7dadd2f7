Imports System.Management
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

''' <summary>
''' Builds a machine-bound serial key from a network adapter's MAC address and a license key from
''' that serial, each by DES-encrypting with a fixed key, Base64-encoding, keeping only letters and
''' digits, taking the last 16 and grouping them four to a block. Because key and IV come from the
''' same fixed bytes, the same input always gives the same key. It also reads the C: volume serial
''' and stores strings under a per-user registry key.
''' </summary>
Module mdSerial
    Private Const AngouKey As String = "ありがとう"
    Public touroku As Boolean
    Private RegPath As String = "Software\Telrifen\PanicHoger"

    Public Function EncryptString(ByVal str As String, ByVal key As String) As String
        Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(str)
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
        Dim bts As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        ' Key and IV are both taken from the key text, folded or padded to 8 bytes.
        des.Key = ResizeBytesArray(bts, des.Key.Length)
        des.IV = ResizeBytesArray(bts, des.IV.Length)
        Dim ms As New System.IO.MemoryStream()
        Dim encStream As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Write)
        encStream.Write(buffer, 0, buffer.Length)
        ' FlushFinalBlock writes the padded last block; reading ms before it would drop that
        ' block.
        encStream.FlushFinalBlock()
        Dim encrypted As Byte() = ms.ToArray()
        encStream.Close()
        ms.Close()
        Return System.Convert.ToBase64String(encrypted)
    End Function

    Public Function DecryptString(ByVal str As String, ByVal key As String) As String
        Dim bts As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
        des.Key = ResizeBytesArray(bts, des.Key.Length)
        des.IV = ResizeBytesArray(bts, des.IV.Length)
        ' Input that is not valid Base64 throws here.
        Dim buffer As Byte() = System.Convert.FromBase64String(str)
        Dim ms As New System.IO.MemoryStream(buffer)
        Dim decStream As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Read)
        Dim sr As New System.IO.StreamReader(decStream, System.Text.Encoding.UTF8)
        Dim decrypted As String = sr.ReadToEnd()
        sr.Close()
        sr.Dispose()
        decStream.Close()
        decStream.Dispose()
        ms.Close()
        ms.Dispose()
        Return decrypted
    End Function

    ''' <summary>
    ''' Shorter input is copied and zero-padded; longer input is XOR-folded cyclically, so with 10
    ''' bytes into 8, bytes 8 and 9 are XORed into positions 0 and 1.
    ''' </summary>
    Private Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        Dim newBytes As Byte() = New Byte(newSize - 1) {}
        Dim i As Integer
        Dim j As Integer
        If bytes.Length <= newSize Then
            For i = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next i
        Else
            j = 0
            For i = 0 To bytes.Length - 1
                newBytes(j) = CByte(newBytes(j) Xor bytes(i))
                j += 1
                If j >= newBytes.Length Then
                    j = 0
                End If
            Next i
        End If
        Return newBytes
    End Function

    Public Function Serial() As String
        'CドライブのWMIオブジェクトを取得
        Dim d As ManagementObject = New ManagementObject("Win32_LogicalDisk=""C:""")
        'ボリュームシリアルナンバーの取得
        Dim s As String = CStr(d.Properties("VolumeSerialNumber").Value)
        Return s
    End Function

    Public Function Mac() As String
        Dim mo As System.Management.ManagementObject
        Dim col As System.Management.ManagementObjectCollection
        Dim searcher As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration WHERE MACAddress is not null")
        col = searcher.Get()
        Dim macaddr As String = String.Empty
        For Each mo In col
            ' When several adapters are IP-enabled, the last one enumerated wins; with none, the
            ' result is an empty string.
            If CBool(mo("IPEnabled")) Then
                macaddr = CStr(mo("MacAddress"))
            End If
        Next
        Debug.Print(macaddr)
        Return macaddr
    End Function

    Public Function SerialKey() As String
        ' Colons are stripped so the key does not depend on how the address is punctuated.
        Dim macaddr As String = Replace(Mac(), ":", "")
        Dim tmp As String = EncryptString(macaddr, AngouKey)
        Dim kensaku As String = String.Empty
        kensaku = Henkan(tmp)
        ' Right returns the whole string when fewer than 16 characters remain, giving a shorter
        ' key.
        kensaku = Right(kensaku, 16)
        Dim toroku As String = MyKeyformat(kensaku)
        Return toroku
    End Function

    Public Function LicenseKey(ByVal SelialKey As String) As String
        Dim tmp As String = EncryptString(SelialKey, AngouKey)
        Dim kensaku As String = String.Empty
        kensaku = Henkan(tmp)
        kensaku = Right(kensaku, 16)
        Dim toroku As String = MyKeyformat(kensaku)
        Return toroku
    End Function

    Private Function MyKeyformat(ByVal targetKey As String) As String
        Dim db As String = String.Empty
        ' Splits into four-character blocks, so 16 characters become "XXXX-XXXX-XXXX-XXXX".
        For i As Byte = 1 To targetKey.Length Step 4
            If db.Length > 0 Then
                db = db & "-"
            End If
            db = db & Mid(targetKey, i, 4)
        Next i
        Return db
    End Function


    Private Function Henkan(ByVal ID As String) As String
        '検証文字列を定義
        Const st As String = " 1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        '大文字に変換する。
        ID = ID.ToUpper
        '使用できる文字列
        Dim Check As String = String.Empty
        '対象
        Dim Val As String
        '検索結果
        Dim Num As Integer
        '1文字ずつ検証する
        For S As Byte = 1 To ID.Length
            Val = Mid(ID, S, 1)
            '対象が検証対象文字列に格納されているかどうか調べる
            Num = st.IndexOf(Val)
            ' Index 0 is the leading space, so spaces are excluded along with Base64's '+', '/'
            ' and '=', which are not found at all.
            If Num > 0 Then
                '存在しているので使用することができる文字列に追記する
                Check = Check + Val
            End If
        Next
        Return Check
    End Function

    Public Sub SetReg(ByVal KeyName As String, ByVal KeyData As String)
        ' CreateSubKey opens the key or creates it if missing.
        Dim regkey As RegistryKey = Registry.CurrentUser.CreateSubKey(RegPath, RegistryKeyPermissionCheck.Default)
        regkey.SetValue(KeyName, KeyData)
        regkey.Close()
    End Sub

    Public Function GetReg(ByVal KeyName As String) As String
        Dim regkey As RegistryKey = Registry.CurrentUser.CreateSubKey(RegPath)
        ' A missing value gives Nothing; a non-string value makes DirectCast throw.
        Dim tmp As String = DirectCast(regkey.GetValue(KeyName), String)
        regkey.Close()
        Return tmp
    End Function

End Module
