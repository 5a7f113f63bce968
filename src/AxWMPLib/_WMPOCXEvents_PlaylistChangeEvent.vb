' COM-visible holder pairing playlist, which is typed Object, with a WMPPlaylistChangeEventType in
' change. The constructor stores both unchecked, so playlist may be Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_PlaylistChangeEvent

        Public playlist As Object

        Public change As WMPLib.WMPPlaylistChangeEventType

        Public Sub New(ByVal playlist As Object, ByVal change As WMPLib.WMPPlaylistChangeEventType)
            MyBase.New
            Me.playlist = playlist
            Me.change = change
        End Sub
    End Class
End Namespace
