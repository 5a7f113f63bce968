' COM-visible holder; the constructor copies the integer result as given into a public field that
' callers may overwrite.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_EndOfStreamEvent

        Public result As Integer

        Public Sub New(ByVal result As Integer)
            MyBase.New
            Me.result = result
        End Sub
    End Class
End Namespace
