' COM-visible holder for two Short values, nKeyCode and nShiftState. The constructor copies both
' into public fields without range checks.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_KeyDownEvent

        Public nKeyCode As Short

        Public nShiftState As Short

        Public Sub New(ByVal nKeyCode As Short, ByVal nShiftState As Short)
            MyBase.New
            Me.nKeyCode = nKeyCode
            Me.nShiftState = nShiftState
        End Sub
    End Class
End Namespace
