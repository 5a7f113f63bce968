' COM-visible holder; the constructor stores pItem, which is typed Object, in a public field,
' including Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_OpenPlaylistSwitchEvent

        Public pItem As Object

        Public Sub New(ByVal pItem As Object)
            MyBase.New
            Me.pItem = pItem
        End Sub
    End Class
End Namespace
