' COM-visible holder for the Short values nKeyCode and nShiftState, which the constructor copies
' unchanged into public fields.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_KeyUpEvent

        Public nKeyCode As Short

        Public nShiftState As Short

        Public Sub New(ByVal nKeyCode As Short, ByVal nShiftState As Short)
            MyBase.New
            Me.nKeyCode = nKeyCode
            Me.nShiftState = nShiftState
        End Sub
    End Class
End Namespace
