' COM-visible holder; the constructor stores an IWMPLibrary reference in pLibrary without checking
' it for Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_LibraryConnectEvent

        Public pLibrary As WMPLib.IWMPLibrary

        Public Sub New(ByVal pLibrary As WMPLib.IWMPLibrary)
            MyBase.New
            Me.pLibrary = pLibrary
        End Sub
    End Class
End Namespace
