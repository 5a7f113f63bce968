' COM-visible holder; the constructor stores the string bstrPlaylistName unchecked, so Nothing or
' empty text passes through.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_PlaylistCollectionPlaylistAddedEvent

        Public bstrPlaylistName As String

        Public Sub New(ByVal bstrPlaylistName As String)
            MyBase.New
            Me.bstrPlaylistName = bstrPlaylistName
        End Sub
    End Class
End Namespace
