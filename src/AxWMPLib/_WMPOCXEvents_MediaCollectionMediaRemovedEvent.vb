' COM-visible holder; the constructor keeps whatever Object it receives as pdispMedia in a public
' field, including Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MediaCollectionMediaRemovedEvent

        Public pdispMedia As Object

        Public Sub New(ByVal pdispMedia As Object)
            MyBase.New
            Me.pdispMedia = pdispMedia
        End Sub
    End Class
End Namespace
