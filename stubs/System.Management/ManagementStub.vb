' Stand-in for WMI (System.Management) off Windows: no WMI service exists here. It answers only
' the Win32_NetworkAdapterConfiguration query that mdSerial.Mac makes, from this machine's network
' adapters (System.Net.NetworkInformation); every other class gives no objects.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim found As New List(Of ManagementObject)
            ' Only the FROM class is looked at. Any WHERE clause or property list is ignored, and
            ' every adapter with a non-zero MAC is returned. WMI, by contrast, applies them.
            If query.IndexOf("FROM Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) >= 0 Then
                For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                    Dim bytes As Byte() = nic.GetPhysicalAddress().GetAddressBytes()
                    If bytes.Length = 0 OrElse Array.TrueForAll(bytes, Function(b) b = 0) Then Continue For
                    Dim hasIp As Boolean = False
                    For Each ip As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                        If ip.Address.AddressFamily = AddressFamily.InterNetwork OrElse ip.Address.AddressFamily = AddressFamily.InterNetworkV6 Then hasIp = True
                    Next
                    Dim mo As New ManagementObject(Nothing)
                    mo.Properties.Add("MACAddress", String.Join(":", Array.ConvertAll(bytes, Function(b) b.ToString("X2"))))
                    mo.Properties.Add("IPEnabled", nic.OperationalStatus = OperationalStatus.Up AndAlso hasIp)
                    found.Add(mo)
                Next
            End If
            Return New ManagementObjectCollection(found)
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(ByVal found As List(Of ManagementObject))
            items = found
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Public ReadOnly Properties As New PropertyDataCollection

        ''' <summary>A WMI object path such as Win32_LogicalDisk="C:"; nothing stands behind it here.</summary>
        Public Sub New(ByVal path As String)
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName).Value
            End Get
        End Property
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly values As New Dictionary(Of String, PropertyData)(StringComparer.OrdinalIgnoreCase)

        Friend Sub Add(ByVal name As String, ByVal value As Object)
            values(name) = New PropertyData With {.Value = value}
        End Sub

        ''' <summary>Like WMI, names match whatever their case; an unknown one has no value.</summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                Dim data As PropertyData = Nothing
                If values.TryGetValue(propertyName, data) Then Return data
                ' An unknown name gives a PropertyData with a null Value here, unlike
                ' System.Management, which throws a ManagementException.
                Return New PropertyData
            End Get
        End Property
    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class
End Namespace
