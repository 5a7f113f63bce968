' COM-visible holder; the constructor stores pMediaObject, which is typed Object, in a public
' field, including Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MediaErrorEvent

        Public pMediaObject As Object

        Public Sub New(ByVal pMediaObject As Object)
            MyBase.New
            Me.pMediaObject = pMediaObject
        End Sub
    End Class
End Namespace
