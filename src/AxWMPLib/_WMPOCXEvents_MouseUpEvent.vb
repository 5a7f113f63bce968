' COM-visible holder for nButton and nShiftState (Short) and fX and fY (Integer). The constructor
' assigns the four arguments, in declaration order and without validation, to public fields.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MouseUpEvent

        Public nButton As Short

        Public nShiftState As Short

        Public fX As Integer

        Public fY As Integer

        Public Sub New(ByVal nButton As Short, ByVal nShiftState As Short, ByVal fX As Integer, ByVal fY As Integer)
            MyBase.New
            Me.nButton = nButton
            Me.nShiftState = nShiftState
            Me.fX = fX
            Me.fY = fY
        End Sub
    End Class
End Namespace
