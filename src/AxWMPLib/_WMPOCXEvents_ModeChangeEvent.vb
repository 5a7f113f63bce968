' COM-visible holder pairing the string modeName with the Boolean newValue. The constructor stores
' both, so modeName may be Nothing or empty.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_ModeChangeEvent

        Public modeName As String

        Public newValue As Boolean

        Public Sub New(ByVal modeName As String, ByVal newValue As Boolean)
            MyBase.New
            Me.modeName = modeName
            Me.newValue = newValue
        End Sub
    End Class
End Namespace
