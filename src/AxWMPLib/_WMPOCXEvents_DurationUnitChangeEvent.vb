' COM-visible holder; the constructor copies the integer newDurationUnit into a public field,
' accepting any value including negatives.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DurationUnitChangeEvent

        Public newDurationUnit As Integer

        Public Sub New(ByVal newDurationUnit As Integer)
            MyBase.New
            Me.newDurationUnit = newDurationUnit
        End Sub
    End Class
End Namespace
