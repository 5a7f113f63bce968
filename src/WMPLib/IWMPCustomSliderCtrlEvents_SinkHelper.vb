' Receives the slider's three events through the IWMPCustomSliderCtrlEvents interface and passes
' each one to its own public delegate field. A method does nothing when its field is Nothing, so
' outside code assigns only the handlers it wants before events arrive.
Namespace WMPLib
''' <summary>
''' Helper class used to implement IConnectionPoint by clients 
''' sinking IWMPCustomSliderCtrlEvents events
''' </summary>
<System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)> _
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
<System.Runtime.InteropServices.ComVisible(True)> _
Public NotInheritable Class IWMPCustomSliderCtrlEvents_SinkHelper
    Implements IWMPCustomSliderCtrlEvents

    ''' <summary>
    ''' Starts at 0, and no method here reads or writes it, so any later value comes only from code
    ''' outside the class.
    ''' </summary>
    Public m_dwCookie As Integer = 0
    Public m_ondragbeginDelegate As IWMPCustomSliderCtrlEvents_ondragbeginEventHandler = Nothing
    Public m_ondragendDelegate As IWMPCustomSliderCtrlEvents_ondragendEventHandler = Nothing
    Public m_onpositionchangeDelegate As IWMPCustomSliderCtrlEvents_onpositionchangeEventHandler = Nothing

    ''' <summary>
    ''' Friend, so only this assembly can create a sink, and a new one ignores every event until its
    ''' fields are set.
    ''' </summary>
    Friend Sub New()
    End Sub

    Public Sub ondragbegin() Implements IWMPCustomSliderCtrlEvents.ondragbegin
        If Not (m_ondragbeginDelegate Is Nothing) Then
            Call m_ondragbeginDelegate()
        End If
    End Sub

    Public Sub ondragend() Implements IWMPCustomSliderCtrlEvents.ondragend
        If Not (m_ondragendDelegate Is Nothing) Then
            Call m_ondragendDelegate()
        End If
    End Sub

    Public Sub onpositionchange() Implements IWMPCustomSliderCtrlEvents.onpositionchange
        If Not (m_onpositionchangeDelegate Is Nothing) Then
            Call m_onpositionchangeDelegate()
        End If
    End Sub

End Class
End Namespace
