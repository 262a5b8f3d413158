' Stand-in for Microsoft.WindowsMobile.Status, the phone's system state notifications. The
' connection count is read off this machine: its network interfaces that are up, loopback aside.
Imports System.Net.NetworkInformation

Namespace Microsoft.WindowsMobile.Status

    Public Enum SystemProperty
        ConnectionsCount
        KeyboardPresent
        BluetoothPresent
    End Enum

    Public Class SystemState
        Implements IDisposable

        Private ReadOnly watched As SystemProperty

        Public Sub New(ByVal [property] As SystemProperty, ByVal trackingOnly As Boolean)
            watched = [property]
        End Sub

        Public Shared ReadOnly Property ConnectionsCount() As Integer
            Get
                Dim count As Integer = 0
                For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                    If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback And nic.OperationalStatus = OperationalStatus.Up Then
                        count += 1
                    End If
                Next
                Return count
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
