' COM-visible holder pairing an IWMPCdromRip reference with a WMPRipState value. The constructor
' stores both unchecked, so enum values outside the named members pass through.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CdromRipStateChangeEvent

        Public pCdromRip As WMPLib.IWMPCdromRip

        Public wmprs As WMPLib.WMPRipState

        Public Sub New(ByVal pCdromRip As WMPLib.IWMPCdromRip, ByVal wmprs As WMPLib.WMPRipState)
            MyBase.New
            Me.pCdromRip = pCdromRip
            Me.wmprs = wmprs
        End Sub
    End Class
End Namespace
