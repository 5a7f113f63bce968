' COM-visible holder for two Double values, oldPosition and newPosition. The constructor stores
' both without comparing them, so they may be equal.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_PositionChangeEvent

        Public oldPosition As Double

        Public newPosition As Double

        Public Sub New(ByVal oldPosition As Double, ByVal newPosition As Double)
            MyBase.New
            Me.oldPosition = oldPosition
            Me.newPosition = newPosition
        End Sub
    End Class
End Namespace
