' Stand-in for the Windows Media Player type library (WMPLib), which is COM interop that no
' registry serves. It holds only the declarations that src/WMPLib and src/AxWMPLib use; no
' player stands behind them.
Namespace WMPLib
    Public Interface _WMPCoreEvents
        Sub OpenStateChange(NewState As Integer)
        Sub PlayStateChange(NewState As Integer)
        Sub AudioLanguageChange(LangID As Integer)
        Sub StatusChange()
        Sub ScriptCommand(sType As String, sParam As String)
        Sub NewStream()
        Sub Disconnect(Result As Integer)
        Sub Buffering(Start As Boolean)
        Sub [Error]()
        Sub Warning(WarningType As Integer, Param As Integer, Description As String)
        Sub EndOfStream(Result As Integer)
        Sub PositionChange(oldPosition As Double, newPosition As Double)
        Sub MarkerHit(MarkerNum As Integer)
        Sub DurationUnitChange(NewDurationUnit As Integer)
        Sub CdromMediaChange(CdromNum As Integer)
        Sub PlaylistChange(Playlist As Object, change As WMPPlaylistChangeEventType)
        Sub CurrentPlaylistChange(change As WMPPlaylistChangeEventType)
        Sub CurrentPlaylistItemAvailable(bstrItemName As String)
        Sub MediaChange(Item As Object)
        Sub CurrentMediaItemAvailable(bstrItemName As String)
        Sub CurrentItemChange(pdispMedia As Object)
        Sub MediaCollectionChange()
        Sub MediaCollectionAttributeStringAdded(bstrAttribName As String, bstrAttribVal As String)
        Sub MediaCollectionAttributeStringRemoved(bstrAttribName As String, bstrAttribVal As String)
        Sub MediaCollectionAttributeStringChanged(bstrAttribName As String, bstrOldAttribVal As String, bstrNewAttribVal As String)
        Sub PlaylistCollectionChange()
        Sub PlaylistCollectionPlaylistAdded(bstrPlaylistName As String)
        Sub PlaylistCollectionPlaylistRemoved(bstrPlaylistName As String)
        Sub PlaylistCollectionPlaylistSetAsDeleted(bstrPlaylistName As String, varfIsDeleted As Boolean)
        Sub ModeChange(ModeName As String, NewValue As Boolean)
        Sub MediaError(pMediaObject As Object)
        Sub OpenPlaylistSwitch(pItem As Object)
        Sub DomainChange(strDomain As String)
        Sub StringCollectionChange(pdispStringCollection As Object, change As WMPStringCollectionChangeEventType, lCollectionIndex As Integer)
        Sub MediaCollectionMediaAdded(pdispMedia As Object)
        Sub MediaCollectionMediaRemoved(pdispMedia As Object)
    End Interface

    Public Interface _WMPCoreEvents_Event
        Sub add_OpenStateChange(ByVal e As _WMPCoreEvents_OpenStateChangeEventHandler)
        Sub remove_OpenStateChange(ByVal e As _WMPCoreEvents_OpenStateChangeEventHandler)
        Sub add_PlayStateChange(ByVal e As _WMPCoreEvents_PlayStateChangeEventHandler)
        Sub remove_PlayStateChange(ByVal e As _WMPCoreEvents_PlayStateChangeEventHandler)
        Sub add_AudioLanguageChange(ByVal e As _WMPCoreEvents_AudioLanguageChangeEventHandler)
        Sub remove_AudioLanguageChange(ByVal e As _WMPCoreEvents_AudioLanguageChangeEventHandler)
        Sub add_StatusChange(ByVal e As _WMPCoreEvents_StatusChangeEventHandler)
        Sub remove_StatusChange(ByVal e As _WMPCoreEvents_StatusChangeEventHandler)
        Sub add_ScriptCommand(ByVal e As _WMPCoreEvents_ScriptCommandEventHandler)
        Sub remove_ScriptCommand(ByVal e As _WMPCoreEvents_ScriptCommandEventHandler)
        Sub add_NewStream(ByVal e As _WMPCoreEvents_NewStreamEventHandler)
        Sub remove_NewStream(ByVal e As _WMPCoreEvents_NewStreamEventHandler)
        Sub add_Disconnect(ByVal e As _WMPCoreEvents_DisconnectEventHandler)
        Sub remove_Disconnect(ByVal e As _WMPCoreEvents_DisconnectEventHandler)
        Sub add_Buffering(ByVal e As _WMPCoreEvents_BufferingEventHandler)
        Sub remove_Buffering(ByVal e As _WMPCoreEvents_BufferingEventHandler)
        Sub add_Error(ByVal e As _WMPCoreEvents_ErrorEventHandler)
        Sub remove_Error(ByVal e As _WMPCoreEvents_ErrorEventHandler)
        Sub add_Warning(ByVal e As _WMPCoreEvents_WarningEventHandler)
        Sub remove_Warning(ByVal e As _WMPCoreEvents_WarningEventHandler)
        Sub add_EndOfStream(ByVal e As _WMPCoreEvents_EndOfStreamEventHandler)
        Sub remove_EndOfStream(ByVal e As _WMPCoreEvents_EndOfStreamEventHandler)
        Sub add_PositionChange(ByVal e As _WMPCoreEvents_PositionChangeEventHandler)
        Sub remove_PositionChange(ByVal e As _WMPCoreEvents_PositionChangeEventHandler)
        Sub add_MarkerHit(ByVal e As _WMPCoreEvents_MarkerHitEventHandler)
        Sub remove_MarkerHit(ByVal e As _WMPCoreEvents_MarkerHitEventHandler)
        Sub add_DurationUnitChange(ByVal e As _WMPCoreEvents_DurationUnitChangeEventHandler)
        Sub remove_DurationUnitChange(ByVal e As _WMPCoreEvents_DurationUnitChangeEventHandler)
        Sub add_CdromMediaChange(ByVal e As _WMPCoreEvents_CdromMediaChangeEventHandler)
        Sub remove_CdromMediaChange(ByVal e As _WMPCoreEvents_CdromMediaChangeEventHandler)
        Sub add_PlaylistChange(ByVal e As _WMPCoreEvents_PlaylistChangeEventHandler)
        Sub remove_PlaylistChange(ByVal e As _WMPCoreEvents_PlaylistChangeEventHandler)
        Sub add_CurrentPlaylistChange(ByVal e As _WMPCoreEvents_CurrentPlaylistChangeEventHandler)
        Sub remove_CurrentPlaylistChange(ByVal e As _WMPCoreEvents_CurrentPlaylistChangeEventHandler)
        Sub add_CurrentPlaylistItemAvailable(ByVal e As _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler)
        Sub remove_CurrentPlaylistItemAvailable(ByVal e As _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler)
        Sub add_MediaChange(ByVal e As _WMPCoreEvents_MediaChangeEventHandler)
        Sub remove_MediaChange(ByVal e As _WMPCoreEvents_MediaChangeEventHandler)
        Sub add_CurrentMediaItemAvailable(ByVal e As _WMPCoreEvents_CurrentMediaItemAvailableEventHandler)
        Sub remove_CurrentMediaItemAvailable(ByVal e As _WMPCoreEvents_CurrentMediaItemAvailableEventHandler)
        Sub add_CurrentItemChange(ByVal e As _WMPCoreEvents_CurrentItemChangeEventHandler)
        Sub remove_CurrentItemChange(ByVal e As _WMPCoreEvents_CurrentItemChangeEventHandler)
        Sub add_MediaCollectionChange(ByVal e As _WMPCoreEvents_MediaCollectionChangeEventHandler)
        Sub remove_MediaCollectionChange(ByVal e As _WMPCoreEvents_MediaCollectionChangeEventHandler)
        Sub add_MediaCollectionAttributeStringAdded(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler)
        Sub remove_MediaCollectionAttributeStringAdded(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler)
        Sub add_MediaCollectionAttributeStringRemoved(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler)
        Sub remove_MediaCollectionAttributeStringRemoved(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler)
        Sub add_MediaCollectionAttributeStringChanged(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler)
        Sub remove_MediaCollectionAttributeStringChanged(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler)
        Sub add_PlaylistCollectionChange(ByVal e As _WMPCoreEvents_PlaylistCollectionChangeEventHandler)
        Sub remove_PlaylistCollectionChange(ByVal e As _WMPCoreEvents_PlaylistCollectionChangeEventHandler)
        Sub add_PlaylistCollectionPlaylistAdded(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler)
        Sub remove_PlaylistCollectionPlaylistAdded(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler)
        Sub add_PlaylistCollectionPlaylistRemoved(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler)
        Sub remove_PlaylistCollectionPlaylistRemoved(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler)
        Sub add_PlaylistCollectionPlaylistSetAsDeleted(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler)
        Sub remove_PlaylistCollectionPlaylistSetAsDeleted(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler)
        Sub add_ModeChange(ByVal e As _WMPCoreEvents_ModeChangeEventHandler)
        Sub remove_ModeChange(ByVal e As _WMPCoreEvents_ModeChangeEventHandler)
        Sub add_MediaError(ByVal e As _WMPCoreEvents_MediaErrorEventHandler)
        Sub remove_MediaError(ByVal e As _WMPCoreEvents_MediaErrorEventHandler)
        Sub add_OpenPlaylistSwitch(ByVal e As _WMPCoreEvents_OpenPlaylistSwitchEventHandler)
        Sub remove_OpenPlaylistSwitch(ByVal e As _WMPCoreEvents_OpenPlaylistSwitchEventHandler)
        Sub add_DomainChange(ByVal e As _WMPCoreEvents_DomainChangeEventHandler)
        Sub remove_DomainChange(ByVal e As _WMPCoreEvents_DomainChangeEventHandler)
        Sub add_StringCollectionChange(ByVal e As _WMPCoreEvents_StringCollectionChangeEventHandler)
        Sub remove_StringCollectionChange(ByVal e As _WMPCoreEvents_StringCollectionChangeEventHandler)
        Sub add_MediaCollectionMediaAdded(ByVal e As _WMPCoreEvents_MediaCollectionMediaAddedEventHandler)
        Sub remove_MediaCollectionMediaAdded(ByVal e As _WMPCoreEvents_MediaCollectionMediaAddedEventHandler)
        Sub add_MediaCollectionMediaRemoved(ByVal e As _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler)
        Sub remove_MediaCollectionMediaRemoved(ByVal e As _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler)
    End Interface

    Public Delegate Sub _WMPCoreEvents_OpenStateChangeEventHandler(NewState As Integer)
    Public Delegate Sub _WMPCoreEvents_PlayStateChangeEventHandler(NewState As Integer)
    Public Delegate Sub _WMPCoreEvents_AudioLanguageChangeEventHandler(LangID As Integer)
    Public Delegate Sub _WMPCoreEvents_StatusChangeEventHandler()
    Public Delegate Sub _WMPCoreEvents_ScriptCommandEventHandler(sType As String, sParam As String)
    Public Delegate Sub _WMPCoreEvents_NewStreamEventHandler()
    Public Delegate Sub _WMPCoreEvents_DisconnectEventHandler(Result As Integer)
    Public Delegate Sub _WMPCoreEvents_BufferingEventHandler(Start As Boolean)
    Public Delegate Sub _WMPCoreEvents_ErrorEventHandler()
    Public Delegate Sub _WMPCoreEvents_WarningEventHandler(WarningType As Integer, Param As Integer, Description As String)
    Public Delegate Sub _WMPCoreEvents_EndOfStreamEventHandler(Result As Integer)
    Public Delegate Sub _WMPCoreEvents_PositionChangeEventHandler(oldPosition As Double, newPosition As Double)
    Public Delegate Sub _WMPCoreEvents_MarkerHitEventHandler(MarkerNum As Integer)
    Public Delegate Sub _WMPCoreEvents_DurationUnitChangeEventHandler(NewDurationUnit As Integer)
    Public Delegate Sub _WMPCoreEvents_CdromMediaChangeEventHandler(CdromNum As Integer)
    Public Delegate Sub _WMPCoreEvents_PlaylistChangeEventHandler(Playlist As Object, change As WMPPlaylistChangeEventType)
    Public Delegate Sub _WMPCoreEvents_CurrentPlaylistChangeEventHandler(change As WMPPlaylistChangeEventType)
    Public Delegate Sub _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler(bstrItemName As String)
    Public Delegate Sub _WMPCoreEvents_MediaChangeEventHandler(Item As Object)
    Public Delegate Sub _WMPCoreEvents_CurrentMediaItemAvailableEventHandler(bstrItemName As String)
    Public Delegate Sub _WMPCoreEvents_CurrentItemChangeEventHandler(pdispMedia As Object)
    Public Delegate Sub _WMPCoreEvents_MediaCollectionChangeEventHandler()
    Public Delegate Sub _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler(bstrAttribName As String, bstrAttribVal As String)
    Public Delegate Sub _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler(bstrAttribName As String, bstrAttribVal As String)
    Public Delegate Sub _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler(bstrAttribName As String, bstrOldAttribVal As String, bstrNewAttribVal As String)
    Public Delegate Sub _WMPCoreEvents_PlaylistCollectionChangeEventHandler()
    Public Delegate Sub _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler(bstrPlaylistName As String)
    Public Delegate Sub _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler(bstrPlaylistName As String)
    Public Delegate Sub _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler(bstrPlaylistName As String, varfIsDeleted As Boolean)
    Public Delegate Sub _WMPCoreEvents_ModeChangeEventHandler(ModeName As String, NewValue As Boolean)
    Public Delegate Sub _WMPCoreEvents_MediaErrorEventHandler(pMediaObject As Object)
    Public Delegate Sub _WMPCoreEvents_OpenPlaylistSwitchEventHandler(pItem As Object)
    Public Delegate Sub _WMPCoreEvents_DomainChangeEventHandler(strDomain As String)
    Public Delegate Sub _WMPCoreEvents_StringCollectionChangeEventHandler(pdispStringCollection As Object, change As WMPStringCollectionChangeEventType, lCollectionIndex As Integer)
    Public Delegate Sub _WMPCoreEvents_MediaCollectionMediaAddedEventHandler(pdispMedia As Object)
    Public Delegate Sub _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler(pdispMedia As Object)

    Public Interface IWMPCustomSliderCtrlEvents
        Sub ondragbegin()
        Sub ondragend()
        Sub onpositionchange()
    End Interface
    Public Delegate Sub IWMPCustomSliderCtrlEvents_ondragbeginEventHandler()
    Public Delegate Sub IWMPCustomSliderCtrlEvents_ondragendEventHandler()
    Public Delegate Sub IWMPCustomSliderCtrlEvents_onpositionchangeEventHandler()

    ''' <summary>
    ''' These are declared empty here, while the library's interfaces carry members.
    ''' </summary>
    Public Interface IWMPSyncDevice
    End Interface
    Public Interface IWMPCdromBurn
    End Interface
    Public Interface IWMPLibrary
    End Interface
    Public Interface IWMPCdromRip
    End Interface

    ''' <summary>
    ''' Each enum here declares only its zero value, while the library's enums define further
    ''' members.
    ''' </summary>
    Public Enum WMPPlaylistChangeEventType
        wmpPlaylistChangeEventTypeUnknown = 0
    End Enum
    Public Enum WMPSyncState
        wmpSyncStateUnknown = 0
    End Enum
    Public Enum WMPStringCollectionChangeEventType
        wmpStringCollectionChangeEventTypeUnknown = 0
    End Enum
    Public Enum WMPRipState
        wmpRipStateUnknown = 0
    End Enum
    Public Enum WMPFolderScanState
        wmpFolderScanStateUnknown = 0
    End Enum
    Public Enum WMPDeviceStatus
        wmpDeviceStatusUnknown = 0
    End Enum
    Public Enum WMPBurnState
        wmpBurnStateUnknown = 0
    End Enum
End Namespace
