' COM-visible holder; the constructor copies the string bstrPlaylistName as given into a public
' field, including Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_PlaylistCollectionPlaylistRemovedEvent

        Public bstrPlaylistName As String

        Public Sub New(ByVal bstrPlaylistName As String)
            MyBase.New
            Me.bstrPlaylistName = bstrPlaylistName
        End Sub
    End Class
End Namespace
