' COM-visible holder; the constructor stores item, which is typed Object, in a public field,
' including Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MediaChangeEvent

        Public item As Object

        Public Sub New(ByVal item As Object)
            MyBase.New
            Me.item = item
        End Sub
    End Class
End Namespace
