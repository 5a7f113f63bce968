' COM-visible holder; the constructor copies the string bstrItemName unchecked into a public
' field, so Nothing passes through.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CurrentPlaylistItemAvailableEvent

        Public bstrItemName As String

        Public Sub New(ByVal bstrItemName As String)
            MyBase.New
            Me.bstrItemName = bstrItemName
        End Sub
    End Class
End Namespace
