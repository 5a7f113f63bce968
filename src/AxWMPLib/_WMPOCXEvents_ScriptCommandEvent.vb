' COM-visible holder for the strings scType and param. The constructor stores both as given, so
' either may be Nothing or empty.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_ScriptCommandEvent

        Public scType As String
        Public param As String

        Public Sub New(ByVal scType As String, ByVal param As String)
            MyBase.New
            Me.scType = scType
            Me.param = param
        End Sub
    End Class
End Namespace
