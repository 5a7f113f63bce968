' COM-visible holder; the constructor copies the integer cdromNum unchanged into a public,
' writable field.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CdromMediaChangeEvent

        Public cdromNum As Integer

        Public Sub New(ByVal cdromNum As Integer)
            MyBase.New
            Me.cdromNum = cdromNum
        End Sub
    End Class
End Namespace
