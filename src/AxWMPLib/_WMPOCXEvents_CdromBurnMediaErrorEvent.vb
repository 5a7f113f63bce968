' COM-visible holder pairing an IWMPCdromBurn reference with pMedia. Because pMedia is typed
' Object, any object or Nothing is accepted. The constructor stores both without checks.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CdromBurnMediaErrorEvent

        Public pCdromBurn As WMPLib.IWMPCdromBurn

        Public pMedia As Object

        Public Sub New(ByVal pCdromBurn As WMPLib.IWMPCdromBurn, ByVal pMedia As Object)
            MyBase.New
            Me.pCdromBurn = pCdromBurn
            Me.pMedia = pMedia
        End Sub
    End Class
End Namespace
