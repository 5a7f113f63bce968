' COM-visible holder pairing an IWMPCdromBurn reference with the integer hrError. The constructor
' assigns both without checks, so pCdromBurn is Nothing when Nothing is passed.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CdromBurnErrorEvent

        Public pCdromBurn As WMPLib.IWMPCdromBurn

        Public hrError As Integer

        Public Sub New(ByVal pCdromBurn As WMPLib.IWMPCdromBurn, ByVal hrError As Integer)
            MyBase.New
            Me.pCdromBurn = pCdromBurn
            Me.hrError = hrError
        End Sub
    End Class
End Namespace
