' COM-visible holder; the constructor keeps the IWMPLibrary reference it receives in the public
' pLibrary field, unchecked.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_LibraryDisconnectEvent

        Public pLibrary As WMPLib.IWMPLibrary

        Public Sub New(ByVal pLibrary As WMPLib.IWMPLibrary)
            MyBase.New
            Me.pLibrary = pLibrary
        End Sub
    End Class
End Namespace
