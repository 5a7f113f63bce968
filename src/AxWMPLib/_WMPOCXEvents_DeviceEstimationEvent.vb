' COM-visible holder for an IWMPSyncDevice reference, the integer hrResult and two Long values,
' qwEstimatedUsedSpace and qwEstimatedSpace.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DeviceEstimationEvent

        Public pDevice As WMPLib.IWMPSyncDevice

        Public hrResult As Integer

        Public qwEstimatedUsedSpace As Long

        Public qwEstimatedSpace As Long

        ''' <summary>
        ''' All four arguments are assigned as passed. Nothing relates the two Long fields, so
        ''' qwEstimatedUsedSpace may exceed qwEstimatedSpace.
        ''' </summary>
        Public Sub New(ByVal pDevice As WMPLib.IWMPSyncDevice, ByVal hrResult As Integer, ByVal qwEstimatedUsedSpace As Long, ByVal qwEstimatedSpace As Long)
            MyBase.New
            Me.pDevice = pDevice
            Me.hrResult = hrResult
            Me.qwEstimatedUsedSpace = qwEstimatedUsedSpace
            Me.qwEstimatedSpace = qwEstimatedSpace
        End Sub
    End Class
End Namespace
