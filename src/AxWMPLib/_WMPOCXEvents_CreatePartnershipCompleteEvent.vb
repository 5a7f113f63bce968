' COM-visible holder pairing an IWMPSyncDevice reference with the integer hrResult. The
' constructor stores both as passed, so pDevice can be Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CreatePartnershipCompleteEvent

        Public pDevice As WMPLib.IWMPSyncDevice

        Public hrResult As Integer

        Public Sub New(ByVal pDevice As WMPLib.IWMPSyncDevice, ByVal hrResult As Integer)
            MyBase.New
            Me.pDevice = pDevice
            Me.hrResult = hrResult
        End Sub
    End Class
End Namespace
