' COM-visible holder; the constructor copies one langID integer into a public, writable field.
Imports System.Runtime.InteropServices

Namespace AxWMPLib
    <ComVisible(True)>
    Public Class _WMPOCXEvents_AudioLanguageChangeEvent

        Public langID As Integer

        Public Sub New(ByVal langID As Integer)
            MyBase.New
            Me.langID = langID
        End Sub
    End Class
End Namespace
