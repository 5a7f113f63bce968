' COM-visible holder; the constructor copies the integer newState as passed into a public field,
' with no range check.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_PlayStateChangeEvent

        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            MyBase.New
            Me.newState = newState
        End Sub
    End Class
End Namespace
