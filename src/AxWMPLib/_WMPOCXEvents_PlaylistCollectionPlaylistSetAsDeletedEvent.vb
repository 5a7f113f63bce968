' COM-visible holder pairing the string bstrPlaylistName with the Boolean varfIsDeleted. The
' constructor stores both unchecked, so the name may be Nothing or empty.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_PlaylistCollectionPlaylistSetAsDeletedEvent

        Public bstrPlaylistName As String

        Public varfIsDeleted As Boolean

        Public Sub New(ByVal bstrPlaylistName As String, ByVal varfIsDeleted As Boolean)
            MyBase.New
            Me.bstrPlaylistName = bstrPlaylistName
            Me.varfIsDeleted = varfIsDeleted
        End Sub
    End Class
End Namespace
