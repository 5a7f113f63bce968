' COM-visible holder; the constructor copies the Short nKeyAscii unchanged into a public, writable
' field.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_KeyPressEvent

        Public nKeyAscii As Short

        Public Sub New(ByVal nKeyAscii As Short)
            MyBase.New
            Me.nKeyAscii = nKeyAscii
        End Sub
    End Class
End Namespace
