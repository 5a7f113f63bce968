' COM-visible holder for the strings bstrAttribName and bstrAttribVal. The constructor assigns
' both unchecked, so Nothing or empty text passes through.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MediaCollectionAttributeStringRemovedEvent

        Public bstrAttribName As String

        Public bstrAttribVal As String

        Public Sub New(ByVal bstrAttribName As String, ByVal bstrAttribVal As String)
            MyBase.New
            Me.bstrAttribName = bstrAttribName
            Me.bstrAttribVal = bstrAttribVal
        End Sub
    End Class
End Namespace
