' COM-visible holder; the constructor stores the string strDomain in a public field, including
' Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_DomainChangeEvent

        Public strDomain As String

        Public Sub New(ByVal strDomain As String)
            MyBase.New
            Me.strDomain = strDomain
        End Sub
    End Class
End Namespace
