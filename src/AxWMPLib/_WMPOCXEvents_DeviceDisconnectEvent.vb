' COM-visible holder; the constructor keeps the IWMPSyncDevice reference it receives in the public
' pDevice field, unchecked.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DeviceDisconnectEvent

        Public pDevice As WMPLib.IWMPSyncDevice

        Public Sub New(ByVal pDevice As WMPLib.IWMPSyncDevice)
            MyBase.New
            Me.pDevice = pDevice
        End Sub
    End Class
End Namespace
