' Receives every player core event through the _WMPCoreEvents interface and relays it to one
' public delegate field per event, passing the arguments on unchanged and in the same order. Each
' relay method checks only its own field and returns quietly when that field is Nothing, so a
' client assigns just the fields for events it handles. The sink keeps no other state, and no
' method reads the cookie field. Handlers run synchronously on the thread that called the
' interface method, and an exception from a handler leaves the relay method to that caller.
Namespace WMPLib
''' <summary>
''' Helper class used to implement IConnectionPoint by clients 
''' sinking Core Player events
''' </summary>
<System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)> _
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
<System.Runtime.InteropServices.ComVisible(True)> _
Public NotInheritable Class _WMPCoreEvents_SinkHelper
    Implements _WMPCoreEvents

    ''' <summary>
    ''' Starts at 0, and no method in this class reads or writes it, so its meaning and any later
    ''' value come only from code outside the class.
    ''' </summary>
    Public m_dwCookie As Integer = 0

    ''' <summary>
    ''' Each delegate field below serves exactly one interface method and starts as Nothing.
    ''' Assigning a field replaces the previous handler, so reaching several listeners takes a
    ''' combined delegate rather than repeated assignments.
    ''' </summary>
    Public m_OpenStateChangeDelegate As _WMPCoreEvents_OpenStateChangeEventHandler = Nothing
    Public m_PlayStateChangeDelegate As _WMPCoreEvents_PlayStateChangeEventHandler = Nothing
    Public m_AudioLanguageChangeDelegate As _WMPCoreEvents_AudioLanguageChangeEventHandler = Nothing
    Public m_StatusChangeDelegate As _WMPCoreEvents_StatusChangeEventHandler = Nothing
    Public m_ScriptCommandDelegate As _WMPCoreEvents_ScriptCommandEventHandler = Nothing
    Public m_NewStreamDelegate As _WMPCoreEvents_NewStreamEventHandler = Nothing
    Public m_DisconnectDelegate As _WMPCoreEvents_DisconnectEventHandler = Nothing
    Public m_BufferingDelegate As _WMPCoreEvents_BufferingEventHandler = Nothing
    Public m_ErrorDelegate As _WMPCoreEvents_ErrorEventHandler = Nothing
    Public m_WarningDelegate As _WMPCoreEvents_WarningEventHandler = Nothing
    Public m_EndOfStreamDelegate As _WMPCoreEvents_EndOfStreamEventHandler = Nothing
    Public m_PositionChangeDelegate As _WMPCoreEvents_PositionChangeEventHandler = Nothing
    Public m_MarkerHitDelegate As _WMPCoreEvents_MarkerHitEventHandler = Nothing
    Public m_DurationUnitChangeDelegate As _WMPCoreEvents_DurationUnitChangeEventHandler = Nothing
    Public m_CdromMediaChangeDelegate As _WMPCoreEvents_CdromMediaChangeEventHandler = Nothing
    Public m_PlaylistChangeDelegate As _WMPCoreEvents_PlaylistChangeEventHandler = Nothing
    Public m_CurrentPlaylistChangeDelegate As _WMPCoreEvents_CurrentPlaylistChangeEventHandler = Nothing
    Public m_CurrentPlaylistItemAvailableDelegate As _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler = Nothing
    Public m_MediaChangeDelegate As _WMPCoreEvents_MediaChangeEventHandler = Nothing
    Public m_CurrentMediaItemAvailableDelegate As _WMPCoreEvents_CurrentMediaItemAvailableEventHandler = Nothing
    Public m_CurrentItemChangeDelegate As _WMPCoreEvents_CurrentItemChangeEventHandler = Nothing
    Public m_MediaCollectionChangeDelegate As _WMPCoreEvents_MediaCollectionChangeEventHandler = Nothing
    Public m_MediaCollectionAttributeStringAddedDelegate As _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler = Nothing
    Public m_MediaCollectionAttributeStringRemovedDelegate As _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler = Nothing
    Public m_MediaCollectionAttributeStringChangedDelegate As _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler = Nothing
    Public m_PlaylistCollectionChangeDelegate As _WMPCoreEvents_PlaylistCollectionChangeEventHandler = Nothing
    Public m_PlaylistCollectionPlaylistAddedDelegate As _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler = Nothing
    Public m_PlaylistCollectionPlaylistRemovedDelegate As _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler = Nothing
    Public m_PlaylistCollectionPlaylistSetAsDeletedDelegate As _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler = Nothing
    Public m_ModeChangeDelegate As _WMPCoreEvents_ModeChangeEventHandler = Nothing
    Public m_MediaErrorDelegate As _WMPCoreEvents_MediaErrorEventHandler = Nothing
    Public m_OpenPlaylistSwitchDelegate As _WMPCoreEvents_OpenPlaylistSwitchEventHandler = Nothing
    Public m_DomainChangeDelegate As _WMPCoreEvents_DomainChangeEventHandler = Nothing
    Public m_StringCollectionChangeDelegate As _WMPCoreEvents_StringCollectionChangeEventHandler = Nothing
    Public m_MediaCollectionMediaAddedDelegate As _WMPCoreEvents_MediaCollectionMediaAddedEventHandler = Nothing
    Public m_MediaCollectionMediaRemovedDelegate As _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler = Nothing

    ''' <summary>
    ''' Friend, so only code in this assembly can create a sink. It sets nothing beyond the field
    ''' defaults, so a new instance drops every event until its fields are assigned.
    ''' </summary>
    Friend Sub New()
    End Sub

    ''' <summary>
    ''' Forwards NewState as received, with no range check here, so handlers see whatever integer
    ''' the event source passed.
    ''' </summary>
    Public Sub OpenStateChange(NewState As Integer) Implements _WMPCoreEvents.OpenStateChange
        If Not (m_OpenStateChangeDelegate Is Nothing) Then
            Call m_OpenStateChangeDelegate(NewState)
        End If
    End Sub

    ''' <summary>
    ''' Same relay shape as OpenStateChange but through its own field, so a handler set for one
    ''' state event is never called for the other.
    ''' </summary>
    Public Sub PlayStateChange(NewState As Integer) Implements _WMPCoreEvents.PlayStateChange
        If Not (m_PlayStateChangeDelegate Is Nothing) Then
            Call m_PlayStateChangeDelegate(NewState)
        End If
    End Sub

    Public Sub AudioLanguageChange(LangID As Integer) Implements _WMPCoreEvents.AudioLanguageChange
        If Not (m_AudioLanguageChangeDelegate Is Nothing) Then
            Call m_AudioLanguageChangeDelegate(LangID)
        End If
    End Sub

    ''' <summary>
    ''' Carries no arguments, so the handler learns only that the event fired.
    ''' </summary>
    Public Sub StatusChange() Implements _WMPCoreEvents.StatusChange
        If Not (m_StatusChangeDelegate Is Nothing) Then
            Call m_StatusChangeDelegate()
        End If
    End Sub

    ''' <summary>
    ''' Both strings go through in their original order, type first and parameter second, and a
    ''' Nothing string is passed on as Nothing.
    ''' </summary>
    Public Sub ScriptCommand(sType As String, sParam As String) Implements _WMPCoreEvents.ScriptCommand
        If Not (m_ScriptCommandDelegate Is Nothing) Then
            Call m_ScriptCommandDelegate(sType, sParam)
        End If
    End Sub

    Public Sub NewStream() Implements _WMPCoreEvents.NewStream
        If Not (m_NewStreamDelegate Is Nothing) Then
            Call m_NewStreamDelegate()
        End If
    End Sub

    ''' <summary>
    ''' The Result integer is relayed as is; this method neither interprets it nor raises anything
    ''' of its own.
    ''' </summary>
    Public Sub Disconnect(Result As Integer) Implements _WMPCoreEvents.Disconnect
        If Not (m_DisconnectDelegate Is Nothing) Then
            Call m_DisconnectDelegate(Result)
        End If
    End Sub

    ''' <summary>
    ''' The Boolean is forwarded as received, so one handler serves both values of Start and has to
    ''' branch on it itself.
    ''' </summary>
    Public Sub Buffering(Start As Boolean) Implements _WMPCoreEvents.Buffering
        If Not (m_BufferingDelegate Is Nothing) Then
            Call m_BufferingDelegate(Start)
        End If
    End Sub

    ''' <summary>
    ''' Error is bracketed because it is a Visual Basic keyword; the escape lets both the method and
    ''' the interface member keep that name.
    ''' </summary>
    Public Sub [Error]() Implements _WMPCoreEvents.[Error]
        If Not (m_ErrorDelegate Is Nothing) Then
            Call m_ErrorDelegate()
        End If
    End Sub

    ''' <summary>
    ''' The three arguments pass in declaration order. Swapping WarningType and Param would still
    ''' compile because both are Integer, so keep the order when editing.
    ''' </summary>
    Public Sub Warning(WarningType As Integer, Param As Integer, Description As String) Implements _WMPCoreEvents.Warning
        If Not (m_WarningDelegate Is Nothing) Then
            Call m_WarningDelegate(WarningType, Param, Description)
        End If
    End Sub

    Public Sub EndOfStream(Result As Integer) Implements _WMPCoreEvents.EndOfStream
        If Not (m_EndOfStreamDelegate Is Nothing) Then
            Call m_EndOfStreamDelegate(Result)
        End If
    End Sub

    ''' <summary>
    ''' Both positions are Doubles forwarded as they are. For example, a call with 1.5 and 10.0
    ''' reaches the handler as oldPosition 1.5 and newPosition 10.0, with no rounding or difference
    ''' computed here.
    ''' </summary>
    Public Sub PositionChange(oldPosition As Double, newPosition As Double) Implements _WMPCoreEvents.PositionChange
        If Not (m_PositionChangeDelegate Is Nothing) Then
            Call m_PositionChangeDelegate(oldPosition, newPosition)
        End If
    End Sub

    Public Sub MarkerHit(MarkerNum As Integer) Implements _WMPCoreEvents.MarkerHit
        If Not (m_MarkerHitDelegate Is Nothing) Then
            Call m_MarkerHitDelegate(MarkerNum)
        End If
    End Sub

    Public Sub DurationUnitChange(NewDurationUnit As Integer) Implements _WMPCoreEvents.DurationUnitChange
        If Not (m_DurationUnitChangeDelegate Is Nothing) Then
            Call m_DurationUnitChangeDelegate(NewDurationUnit)
        End If
    End Sub

    Public Sub CdromMediaChange(CdromNum As Integer) Implements _WMPCoreEvents.CdromMediaChange
        If Not (m_CdromMediaChangeDelegate Is Nothing) Then
            Call m_CdromMediaChangeDelegate(CdromNum)
        End If
    End Sub

    ''' <summary>
    ''' The playlist arrives as Object and is handed over without a cast, so any type check is left
    ''' to the handler; the change kind keeps its enum type.
    ''' </summary>
    Public Sub PlaylistChange(Playlist As Object, change As WMPPlaylistChangeEventType) Implements _WMPCoreEvents.PlaylistChange
        If Not (m_PlaylistChangeDelegate Is Nothing) Then
            Call m_PlaylistChangeDelegate(Playlist, change)
        End If
    End Sub

    Public Sub CurrentPlaylistChange(change As WMPPlaylistChangeEventType) Implements _WMPCoreEvents.CurrentPlaylistChange
        If Not (m_CurrentPlaylistChangeDelegate Is Nothing) Then
            Call m_CurrentPlaylistChangeDelegate(change)
        End If
    End Sub

    ''' <summary>
    ''' The item name is relayed untouched, including Nothing, with no trimming or validation.
    ''' </summary>
    Public Sub CurrentPlaylistItemAvailable(bstrItemName As String) Implements _WMPCoreEvents.CurrentPlaylistItemAvailable
        If Not (m_CurrentPlaylistItemAvailableDelegate Is Nothing) Then
            Call m_CurrentPlaylistItemAvailableDelegate(bstrItemName)
        End If
    End Sub

    ''' <summary>
    ''' Item is passed as Object without a cast or null check, so a handler that needs a concrete
    ''' type must convert it itself.
    ''' </summary>
    Public Sub MediaChange(Item As Object) Implements _WMPCoreEvents.MediaChange
        If Not (m_MediaChangeDelegate Is Nothing) Then
            Call m_MediaChangeDelegate(Item)
        End If
    End Sub

    Public Sub CurrentMediaItemAvailable(bstrItemName As String) Implements _WMPCoreEvents.CurrentMediaItemAvailable
        If Not (m_CurrentMediaItemAvailableDelegate Is Nothing) Then
            Call m_CurrentMediaItemAvailableDelegate(bstrItemName)
        End If
    End Sub

    ''' <summary>
    ''' Separate from MediaChange, with its own field; assigning one handler does not subscribe to
    ''' the other event.
    ''' </summary>
    Public Sub CurrentItemChange(pdispMedia As Object) Implements _WMPCoreEvents.CurrentItemChange
        If Not (m_CurrentItemChangeDelegate Is Nothing) Then
            Call m_CurrentItemChangeDelegate(pdispMedia)
        End If
    End Sub

    Public Sub MediaCollectionChange() Implements _WMPCoreEvents.MediaCollectionChange
        If Not (m_MediaCollectionChangeDelegate Is Nothing) Then
            Call m_MediaCollectionChangeDelegate()
        End If
    End Sub

    ''' <summary>
    ''' Name and value keep their order; both are String, so a swap would go unnoticed by the
    ''' compiler.
    ''' </summary>
    Public Sub MediaCollectionAttributeStringAdded(bstrAttribName As String, bstrAttribVal As String) Implements _WMPCoreEvents.MediaCollectionAttributeStringAdded
        If Not (m_MediaCollectionAttributeStringAddedDelegate Is Nothing) Then
            Call m_MediaCollectionAttributeStringAddedDelegate(bstrAttribName, bstrAttribVal)
        End If
    End Sub

    Public Sub MediaCollectionAttributeStringRemoved(bstrAttribName As String, bstrAttribVal As String) Implements _WMPCoreEvents.MediaCollectionAttributeStringRemoved
        If Not (m_MediaCollectionAttributeStringRemovedDelegate Is Nothing) Then
            Call m_MediaCollectionAttributeStringRemovedDelegate(bstrAttribName, bstrAttribVal)
        End If
    End Sub

    ''' <summary>
    ''' The old value precedes the new one both here and in the delegate call, so a handler
    ''' comparing them relies on this order.
    ''' </summary>
    Public Sub MediaCollectionAttributeStringChanged(bstrAttribName As String, bstrOldAttribVal As String, bstrNewAttribVal As String) Implements _WMPCoreEvents.MediaCollectionAttributeStringChanged
        If Not (m_MediaCollectionAttributeStringChangedDelegate Is Nothing) Then
            Call m_MediaCollectionAttributeStringChangedDelegate(bstrAttribName, bstrOldAttribVal, bstrNewAttribVal)
        End If
    End Sub

    Public Sub PlaylistCollectionChange() Implements _WMPCoreEvents.PlaylistCollectionChange
        If Not (m_PlaylistCollectionChangeDelegate Is Nothing) Then
            Call m_PlaylistCollectionChangeDelegate()
        End If
    End Sub

    Public Sub PlaylistCollectionPlaylistAdded(bstrPlaylistName As String) Implements _WMPCoreEvents.PlaylistCollectionPlaylistAdded
        If Not (m_PlaylistCollectionPlaylistAddedDelegate Is Nothing) Then
            Call m_PlaylistCollectionPlaylistAddedDelegate(bstrPlaylistName)
        End If
    End Sub

    Public Sub PlaylistCollectionPlaylistRemoved(bstrPlaylistName As String) Implements _WMPCoreEvents.PlaylistCollectionPlaylistRemoved
        If Not (m_PlaylistCollectionPlaylistRemovedDelegate Is Nothing) Then
            Call m_PlaylistCollectionPlaylistRemovedDelegate(bstrPlaylistName)
        End If
    End Sub

    ''' <summary>
    ''' The playlist name and its deleted flag travel together in one call, so a handler sees both
    ''' values at once.
    ''' </summary>
    Public Sub PlaylistCollectionPlaylistSetAsDeleted(bstrPlaylistName As String, varfIsDeleted As Boolean) Implements _WMPCoreEvents.PlaylistCollectionPlaylistSetAsDeleted
        If Not (m_PlaylistCollectionPlaylistSetAsDeletedDelegate Is Nothing) Then
            Call m_PlaylistCollectionPlaylistSetAsDeletedDelegate(bstrPlaylistName, varfIsDeleted)
        End If
    End Sub

    ''' <summary>
    ''' ModeName and NewValue are forwarded unchanged; this relay does not track earlier values, so
    ''' repeated calls with the same value reach the handler each time.
    ''' </summary>
    Public Sub ModeChange(ModeName As String, NewValue As Boolean) Implements _WMPCoreEvents.ModeChange
        If Not (m_ModeChangeDelegate Is Nothing) Then
            Call m_ModeChangeDelegate(ModeName, NewValue)
        End If
    End Sub

    ''' <summary>
    ''' pMediaObject is forwarded without inspection. When the field is Nothing the event is simply
    ''' dropped, with no error raised.
    ''' </summary>
    Public Sub MediaError(pMediaObject As Object) Implements _WMPCoreEvents.MediaError
        If Not (m_MediaErrorDelegate Is Nothing) Then
            Call m_MediaErrorDelegate(pMediaObject)
        End If
    End Sub

    Public Sub OpenPlaylistSwitch(pItem As Object) Implements _WMPCoreEvents.OpenPlaylistSwitch
        If Not (m_OpenPlaylistSwitchDelegate Is Nothing) Then
            Call m_OpenPlaylistSwitchDelegate(pItem)
        End If
    End Sub

    Public Sub DomainChange(strDomain As String) Implements _WMPCoreEvents.DomainChange
        If Not (m_DomainChangeDelegate Is Nothing) Then
            Call m_DomainChangeDelegate(strDomain)
        End If
    End Sub

    ''' <summary>
    ''' All three arguments pass in order. lCollectionIndex gets no bounds check here, so a negative
    ''' or out-of-range index reaches the handler unchanged.
    ''' </summary>
    Public Sub StringCollectionChange(pdispStringCollection As Object, change As WMPStringCollectionChangeEventType, lCollectionIndex As Integer) Implements _WMPCoreEvents.StringCollectionChange
        If Not (m_StringCollectionChangeDelegate Is Nothing) Then
            Call m_StringCollectionChangeDelegate(pdispStringCollection, change, lCollectionIndex)
        End If
    End Sub

    ''' <summary>
    ''' The added media object is relayed as Object, like the removal event below, each through its
    ''' own field.
    ''' </summary>
    Public Sub MediaCollectionMediaAdded(pdispMedia As Object) Implements _WMPCoreEvents.MediaCollectionMediaAdded
        If Not (m_MediaCollectionMediaAddedDelegate Is Nothing) Then
            Call m_MediaCollectionMediaAddedDelegate(pdispMedia)
        End If
    End Sub

    ''' <summary>
    ''' Last relay method; it follows the same Nothing check, so an unassigned field silently
    ''' discards removal events.
    ''' </summary>
    Public Sub MediaCollectionMediaRemoved(pdispMedia As Object) Implements _WMPCoreEvents.MediaCollectionMediaRemoved
        If Not (m_MediaCollectionMediaRemovedDelegate Is Nothing) Then
            Call m_MediaCollectionMediaRemovedDelegate(pdispMedia)
        End If
    End Sub

End Class
End Namespace
