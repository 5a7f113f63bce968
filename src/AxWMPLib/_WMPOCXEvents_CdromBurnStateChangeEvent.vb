' COM-visible holder pairing an IWMPCdromBurn reference with a WMPBurnState value. The constructor
' stores both unchecked, and the enum field keeps values outside its named members.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CdromBurnStateChangeEvent

        Public pCdromBurn As WMPLib.IWMPCdromBurn

        Public wmpbs As WMPLib.WMPBurnState

        Public Sub New(ByVal pCdromBurn As WMPLib.IWMPCdromBurn, ByVal wmpbs As WMPLib.WMPBurnState)
            MyBase.New
            Me.pCdromBurn = pCdromBurn
            Me.wmpbs = wmpbs
        End Sub
    End Class
End Namespace
