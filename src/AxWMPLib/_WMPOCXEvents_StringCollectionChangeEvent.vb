' COM-visible holder for pdispStringCollection (Object), a WMPStringCollectionChangeEventType in
' change, and the integer lCollectionIndex.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_StringCollectionChangeEvent

        Public pdispStringCollection As Object

        Public change As WMPLib.WMPStringCollectionChangeEventType

        Public lCollectionIndex As Integer

        ''' <summary>
        ''' The arguments are stored unchecked. lCollectionIndex is not tested against any
        ''' collection size, and pdispStringCollection may be Nothing.
        ''' </summary>
        Public Sub New(ByVal pdispStringCollection As Object, ByVal change As WMPLib.WMPStringCollectionChangeEventType, ByVal lCollectionIndex As Integer)
            MyBase.New
            Me.pdispStringCollection = pdispStringCollection
            Me.change = change
            Me.lCollectionIndex = lCollectionIndex
        End Sub
    End Class
End Namespace
