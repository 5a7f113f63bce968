' COM-visible holder; the constructor stores pdispMedia, which is typed Object, in a public field
' without checking it for Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MediaCollectionMediaAddedEvent

        Public pdispMedia As Object

        Public Sub New(ByVal pdispMedia As Object)
            MyBase.New
            Me.pdispMedia = pdispMedia
        End Sub
    End Class
End Namespace
