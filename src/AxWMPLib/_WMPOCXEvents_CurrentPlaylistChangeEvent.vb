' COM-visible holder; the constructor stores a WMPPlaylistChangeEventType value in change,
' including values outside the enum's named members.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_CurrentPlaylistChangeEvent

        Public change As WMPLib.WMPPlaylistChangeEventType

        Public Sub New(ByVal change As WMPLib.WMPPlaylistChangeEventType)
            MyBase.New
            Me.change = change
        End Sub
    End Class
End Namespace
