' COM-visible holder; the constructor copies the integer newState unchanged and does not map it to
' any named state.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_OpenStateChangeEvent

        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            MyBase.New
            Me.newState = newState
        End Sub
    End Class
End Namespace
