' COM-visible holder; the constructor stores a WMPFolderScanState value in wmpfss, including
' values outside the named members.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_FolderScanStateChangeEvent

        Public wmpfss As WMPLib.WMPFolderScanState

        Public Sub New(ByVal wmpfss As WMPLib.WMPFolderScanState)
            MyBase.New
            Me.wmpfss = wmpfss
        End Sub
    End Class
End Namespace
