' COM-visible holder pairing an IWMPSyncDevice reference with pMedia, which is typed Object. The
' constructor stores both without checking either for Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DeviceSyncErrorEvent

        Public pDevice As WMPLib.IWMPSyncDevice

        Public pMedia As Object

        Public Sub New(ByVal pDevice As WMPLib.IWMPSyncDevice, ByVal pMedia As Object)
            MyBase.New
            Me.pDevice = pDevice
            Me.pMedia = pMedia
        End Sub
    End Class
End Namespace
