' COM-visible holder; the constructor copies the integer markerNum unchanged into a public,
' writable field.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MarkerHitEvent

        Public markerNum As Integer

        Public Sub New(ByVal markerNum As Integer)
            MyBase.New
            Me.markerNum = markerNum
        End Sub
    End Class
End Namespace
