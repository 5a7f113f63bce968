' COM-visible holder; the constructor copies the integer result unchanged into a public, writable
' field.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DisconnectEvent

        Public result As Integer

        Public Sub New(ByVal result As Integer)
            MyBase.New
            Me.result = result
        End Sub
    End Class
End Namespace
