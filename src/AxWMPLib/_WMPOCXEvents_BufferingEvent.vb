' COM-visible holder; the constructor copies the Boolean start into a public, writable field.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_BufferingEvent

        Public start As Boolean

        Public Sub New(ByVal start As Boolean)
            MyBase.New
            Me.start = start
        End Sub
    End Class
End Namespace
