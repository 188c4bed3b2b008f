'' Stand-in for System.Management (WMI), whose searcher Mono does not implement: answers only
'' "Select * From Win32_NetworkAdapter" with one object per network adapter of this machine.
Imports System.Net.NetworkInformation

Namespace System.Management

    Public Class ManagementObjectSearcher

        Public Sub New(ByVal queryString As String)
        End Sub

        ''' <summary>
        ''' One ManagementObject per adapter, in the order NetworkInterface lists them.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim col As New ManagementObjectCollection()
            For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                col.Add(New ManagementObject(ni))
            Next
            Return col
        End Function

        Public Sub Dispose()
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject

        Private mac As String

        ''' <summary>
        ''' The MAC in Windows form ("02:FC:00:00:00:01"); Nothing for the loopback adapter, for an
        ''' adapter that is down (as a card that is not present) and for one with no or an all-zero
        ''' physical address.
        ''' </summary>
        Friend Sub New(ByVal ni As NetworkInterface)
            Dim b() As Byte = ni.GetPhysicalAddress().GetAddressBytes()
            If ni.NetworkInterfaceType = NetworkInterfaceType.Loopback OrElse ni.OperationalStatus <> OperationalStatus.Up OrElse Array.TrueForAll(b, Function(x) x = 0) Then Return
            mac = String.Join(":", Array.ConvertAll(b, Function(x) x.ToString("X2")))
        End Sub

        ''' <summary>
        ''' Only "MACAddress" is answered.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If propertyName = "MACAddress" Then Return mac
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
