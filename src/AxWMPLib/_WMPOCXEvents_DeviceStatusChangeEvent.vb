' COM-visible holder pairing an IWMPSyncDevice reference with a WMPDeviceStatus in newStatus. The
' constructor stores both unchecked, so pDevice may be Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DeviceStatusChangeEvent

        Public pDevice As WMPLib.IWMPSyncDevice
        Public newStatus As WMPLib.WMPDeviceStatus

        Public Sub New(ByVal pDevice As WMPLib.IWMPSyncDevice, ByVal newStatus As WMPLib.WMPDeviceStatus)
            MyBase.New
            Me.pDevice = pDevice
            Me.newStatus = newStatus
        End Sub
    End Class
End Namespace
