' COM-visible holder; the constructor stores the string bstrItemName in a public field, whether it
' is Nothing, empty or any other text.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CurrentMediaItemAvailableEvent

        Public bstrItemName As String

        Public Sub New(ByVal bstrItemName As String)
            MyBase.New
            Me.bstrItemName = bstrItemName
        End Sub
    End Class
End Namespace
