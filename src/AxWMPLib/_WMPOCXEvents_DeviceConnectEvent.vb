' COM-visible holder; the constructor stores an IWMPSyncDevice reference in pDevice without
' checking it for Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DeviceConnectEvent

        Public pDevice As WMPLib.IWMPSyncDevice

        Public Sub New(ByVal pDevice As WMPLib.IWMPSyncDevice)
            MyBase.New
            Me.pDevice = pDevice
        End Sub
    End Class
End Namespace
