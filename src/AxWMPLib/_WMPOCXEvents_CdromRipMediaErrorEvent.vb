' COM-visible holder pairing an IWMPCdromRip reference with pMedia. Because pMedia is typed
' Object, any object or Nothing fits. The constructor stores both unchecked.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CdromRipMediaErrorEvent

        Public pCdromRip As WMPLib.IWMPCdromRip

        Public pMedia As Object

        Public Sub New(ByVal pCdromRip As WMPLib.IWMPCdromRip, ByVal pMedia As Object)
            MyBase.New
            Me.pCdromRip = pCdromRip
            Me.pMedia = pMedia
        End Sub
    End Class
End Namespace
