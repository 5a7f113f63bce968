' COM-visible holder for three strings: bstrAttribName, bstrOldAttribVal and bstrNewAttribVal. The
' constructor stores them without comparing them, so the old and new values may be equal or
' Nothing.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MediaCollectionAttributeStringChangedEvent

        Public bstrAttribName As String

        Public bstrOldAttribVal As String

        Public bstrNewAttribVal As String

        Public Sub New(ByVal bstrAttribName As String, ByVal bstrOldAttribVal As String, ByVal bstrNewAttribVal As String)
            MyBase.New
            Me.bstrAttribName = bstrAttribName
            Me.bstrOldAttribVal = bstrOldAttribVal
            Me.bstrNewAttribVal = bstrNewAttribVal
        End Sub
    End Class
End Namespace
