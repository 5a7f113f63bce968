' COM-visible holder for two strings, bstrAttribName and bstrAttribVal. The constructor stores
' both as given, so either may be Nothing or empty.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_MediaCollectionAttributeStringAddedEvent

        Public bstrAttribName As String

        Public bstrAttribVal As String

        Public Sub New(ByVal bstrAttribName As String, ByVal bstrAttribVal As String)
            MyBase.New
            Me.bstrAttribName = bstrAttribName
            Me.bstrAttribVal = bstrAttribVal
        End Sub
    End Class
End Namespace
