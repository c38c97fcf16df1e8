' Stands in for WMI (System.Management), which is part of Windows: answers the two queries of
' Form1, Win32_NetworkAdapterConfiguration and Win32_DiskDrive, from this Linux machine's own data.
Imports System.IO
Imports System.Net.NetworkInformation

''' <summary>
''' Only the class name is looked for in the query text, so any WHERE clause or property list is
''' ignored and any other query yields an empty collection, whereas WMI runs the whole WQL query.
''' </summary>
Public Class ManagementObjectSearcher
    ReadOnly query As String

    Public Sub New(queryString As String)
        query = queryString
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim result As New ManagementObjectCollection
        If query.Contains("Win32_NetworkAdapterConfiguration") Then
            For Each adapter In NetworkInterface.GetAllNetworkInterfaces()
                If adapter.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    Dim o As New ManagementObject
                    o("IPEnabled") = adapter.OperationalStatus = OperationalStatus.Up
                    o("MACAddress") = String.Join(":", adapter.GetPhysicalAddress().GetAddressBytes().Select(Function(b) b.ToString("X2")))
                    result.Add(o)
                End If
            Next
        ElseIf query.Contains("Win32_DiskDrive") Then
            Dim disks = Directory.GetDirectories("/sys/block")
            Array.Sort(disks)
            For Each disk In disks
                If Directory.Exists(disk & "/device") Then
                    Dim o As New ManagementObject
                    o("Size") = (CLng(File.ReadAllText(disk & "/size")) * 512).ToString()
                    o("SerialNumber") = ReadFirst(disk & "/device/serial", disk & "/serial")
                    o("Model") = ReadFirst(disk & "/device/model")
                    result.Add(o)
                End If
            Next
        End If
        Return result
    End Function

    Private Shared Function ReadFirst(ParamArray paths As String()) As String
        For Each p In paths
            If File.Exists(p) Then Return File.ReadAllText(p).Trim()
        Next
        Return Nothing
    End Function
End Class

Public Class ManagementObjectCollection
    Inherits List(Of ManagementObject)
End Class

Public Class ManagementObject
    ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Default Public Property Item(propertyName As String) As Object
        Get
            Return properties(propertyName)
        End Get
        Set(value As Object)
            properties(propertyName) = value
        End Set
    End Property
End Class
