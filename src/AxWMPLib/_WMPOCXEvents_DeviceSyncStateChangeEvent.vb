' COM-visible holder pairing an IWMPSyncDevice reference with a WMPSyncState in newState. The
' constructor stores both and accepts any enum value.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DeviceSyncStateChangeEvent

        Public pDevice As WMPLib.IWMPSyncDevice

        Public newState As WMPLib.WMPSyncState

        Public Sub New(ByVal pDevice As WMPLib.IWMPSyncDevice, ByVal newState As WMPLib.WMPSyncState)
            MyBase.New
            Me.pDevice = pDevice
            Me.newState = newState
        End Sub
    End Class
End Namespace
