' COM-visible holder for the integers warningType and param and the string description. The
' constructor copies all three unchanged, so description may be Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_WarningEvent

        Public warningType As Integer

        Public param As Integer

        Public description As String

        Public Sub New(ByVal warningType As Integer, ByVal param As Integer, ByVal description As String)
            MyBase.New
            Me.warningType = warningType
            Me.param = param
            Me.description = description
        End Sub
    End Class
End Namespace
