' Forwards a COM object's connection-point events to .NET delegates, giving each subscribed
' handler its own connection. The constructor only stores the object as an
' IConnectionPointContainer. The first add_ call runs Init, which looks up one connection point by
' a fixed interface ID and creates the helper list. Each add_ method creates a fresh
' _WMPCoreEvents_SinkHelper, advises it on that connection point, stores the returned cookie and
' the handler in it, and appends it to the list. Each remove_ method finds the first helper whose
' field for that event equals the handler and unadvises its cookie; if that was the last helper,
' it releases the connection point and drops the list, so a later add_ starts over with Init.
Imports System
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

Namespace WMPLib
''' <summary>
''' Each add_/remove_ pair below follows one pattern and differs only in which delegate field of the
''' helper it writes or compares, so any change to that pattern has to be repeated in every pair.
''' All of these methods lock on the instance, so Init, Advise, list changes and release never
''' interleave for one provider.
''' </summary>
Friend NotInheritable Class _WMPCoreEvents_EventProvider
	Implements _WMPCoreEvents_Event, IDisposable

	''' <summary>
	''' Set once by the constructor and kept for the life of the instance, so Init can look the
	''' connection point up again after the last handler has been removed and the point released.
	''' </summary>
	Private m_ConnectionPointContainer As IConnectionPointContainer
	''' <summary>
	''' Holds the advised helpers in subscription order, one per add_ call, including repeated adds
	''' of the same handler. It is Nothing before the first add_ and again after the last remove_.
	''' The remove_ methods test it for Nothing to decide whether anything is subscribed at all.
	''' </summary>
	Private m_aEventSinkHelpers As ArrayList
	''' <summary>
	''' Connection point returned by Init. The add_ methods treat Nothing as "not connected yet" and
	''' call Init. It is released with Marshal.ReleaseComObject and reset to Nothing in the same
	''' step that sets the helper list to Nothing.
	''' </summary>
	Private m_ConnectionPoint As IConnectionPoint
	
	''' <summary>
	''' Called only from add_ methods, under the instance lock, when m_ConnectionPoint is Nothing.
	''' It replaces m_aEventSinkHelpers with an empty list. That is consistent because the remove_
	''' methods always set both fields to Nothing together.
	''' </summary>
	Private Sub Init() 
		' FindConnectionPoint fills this out-parameter. It is copied to the field only after the
		' call returns.
		Dim tmp As IConnectionPoint = Nothing
		' Fixed interface ID of the outgoing interface, built from a 16-byte array in Guid's byte
		' order. The connection point it selects decides which interface Advise expects each sink
		' to support.
		Dim icp As Guid = New Guid(New Byte() {150, 202, 76, 216, 226, 204, 210, 17, 158, 204, 0, 0, 248, 8, 89, 129})
		' The ComTypes declaration turns a failing HRESULT, such as an ID the container does not
		' expose, into an exception. In that case neither field is assigned, m_ConnectionPoint
		' stays Nothing, and the next add_ call tries Init again.
		m_ConnectionPointContainer.FindConnectionPoint(icp, tmp)
		m_ConnectionPoint = tmp
		
		' The list is created only after the lookup succeeds, so a failed lookup leaves both
		' fields Nothing together.
		m_aEventSinkHelpers = New ArrayList()
	End Sub

	''' <summary>
	''' Subscribes e by giving it its own advised helper instead of combining it with earlier
	''' handlers, so each handler owns one COM connection and one cookie. Example: adding the same
	''' handler twice advises two helpers with two cookies, and one call to remove_OpenStateChange
	''' undoes only one of them.
	''' </summary>
	Public Sub add_OpenStateChange(ByVal e As _WMPCoreEvents_OpenStateChangeEventHandler) Implements _WMPCoreEvents_Event.add_OpenStateChange
		SyncLock Me
			
			' Connects lazily: the first add_ of any event after construction, or after the last
			' remove_, triggers Init.
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			' Only the OpenStateChange field is assigned here. Removers for other events compare
			' their own fields, so this helper is found only by remove_OpenStateChange.
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			' Advise registers the helper as a sink and returns the cookie that identifies this
			' connection. If Advise throws, the helper is never added to the list.
			m_ConnectionPoint.Advise(helper, iCookie)
			' The cookie is the only handle Unadvise accepts later, so it has to be kept on the
			' helper.
			helper.m_dwCookie = iCookie
			helper.m_OpenStateChangeDelegate = e
			' The helper is appended last, after Advise has succeeded, so the list only ever holds
			' helpers that were advised.
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes one registration of e. Nothing happens when no handler has been added (the list
	''' is Nothing) or when no helper holds an equal OpenStateChange delegate.
	''' </summary>
	Public Sub remove_OpenStateChange(ByVal e As _WMPCoreEvents_OpenStateChangeEventHandler) Implements _WMPCoreEvents_Event.remove_OpenStateChange
		SyncLock Me
			' When the list is Nothing, no helper is advised and m_ConnectionPoint is Nothing as
			' well, so there is nothing to unadvise.
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				' The count is read once. That is enough because the list changes only at a match,
				' and the loop exits right after it.
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					' Delegate.Equals matches on delegate type, target and method, so a new
					' delegate built from the same object and method still removes the stored one.
					' Helpers advised for other events have Nothing in this field and are skipped.
					If (Not (helper.m_OpenStateChangeDelegate) Is Nothing) AndAlso (helper.m_OpenStateChangeDelegate.Equals(e)) Then
						
						' The helper leaves the list before Unadvise. If Unadvise throws, the
						' helper is already gone from the list and the release step below does not
						' run.
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						' cnt is the count before this removal, so 1 means the list is now empty.
						' Example: with helpers for OpenStateChange and Buffering, cnt is 2 and
						' the connection point is kept; the next removal sees cnt = 1 and releases
						' it.
						If (cnt = 1) Then
							' Releases the runtime wrapper's reference. Both fields then go to
							' Nothing, so the next add_ runs Init and looks the connection point
							' up again.
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						' Only the first matching helper is removed, so a handler added twice
						' needs two remove_ calls.
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Follows the same steps as add_OpenStateChange but stores e in m_PlayStateChangeDelegate. If
	''' this is the first handler of any event since construction or since the last removal, Init
	''' runs first.
	''' </summary>
	Public Sub add_PlayStateChange(ByVal e As _WMPCoreEvents_PlayStateChangeEventHandler) Implements _WMPCoreEvents_Event.add_PlayStateChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			' The cookie returned here identifies this one connection on the connection point,
			' which is what lets remove_PlayStateChange disconnect exactly this helper and no
			' other.
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_PlayStateChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Searches the helpers in subscription order and removes the first whose
	''' m_PlayStateChangeDelegate equals e. Handlers for other events, and a list that is Nothing,
	''' are left untouched.
	''' </summary>
	Public Sub remove_PlayStateChange(ByVal e As _WMPCoreEvents_PlayStateChangeEventHandler) Implements _WMPCoreEvents_Event.remove_PlayStateChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_PlayStateChangeDelegate) Is Nothing) AndAlso (helper.m_PlayStateChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						' Example: if one PlayStateChange handler is the only helper, cnt is 1, so
						' removing it releases the connection point and clears the list.
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Advises a new helper that holds e in m_AudioLanguageChangeDelegate. Subscribing to several
	''' events costs one Advise per handler, all on the single connection point found by Init.
	''' </summary>
	Public Sub add_AudioLanguageChange(ByVal e As _WMPCoreEvents_AudioLanguageChangeEventHandler) Implements _WMPCoreEvents_Event.add_AudioLanguageChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_AudioLanguageChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one AudioLanguageChange registration. The connection point is released only when
	''' this helper was the last one of any event, because cnt counts the helpers of all events
	''' together.
	''' </summary>
	Public Sub remove_AudioLanguageChange(ByVal e As _WMPCoreEvents_AudioLanguageChangeEventHandler) Implements _WMPCoreEvents_Event.remove_AudioLanguageChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_AudioLanguageChangeDelegate) Is Nothing) AndAlso (helper.m_AudioLanguageChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						' Example: with three helpers for StatusChange, Error and this
						' AudioLanguageChange handler, cnt is 3, so only the Unadvise happens and
						' the other two stay connected.
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for StatusChange. The lock is taken before the Nothing test, so two threads
	''' adding their first handlers at the same time still run Init only once.
	''' </summary>
	Public Sub add_StatusChange(ByVal e As _WMPCoreEvents_StatusChangeEventHandler) Implements _WMPCoreEvents_Event.add_StatusChange
		SyncLock Me
			
			' Inside the lock, this test and Init act as one step; moving the test outside the
			' lock would let two callers both run Init.
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_StatusChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from StatusChange. A Nothing e matches no helper, because the loop needs the
	''' stored delegate to be non-Nothing, and Equals with a Nothing argument returns False.
	''' </summary>
	Public Sub remove_StatusChange(ByVal e As _WMPCoreEvents_StatusChangeEventHandler) Implements _WMPCoreEvents_Event.remove_StatusChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_StatusChangeDelegate) Is Nothing) AndAlso (helper.m_StatusChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a ScriptCommand handler through its own helper and cookie. The helper goes at the end
	''' of m_aEventSinkHelpers, and that order is the one every remove_ method searches in.
	''' </summary>
	Public Sub add_ScriptCommand(ByVal e As _WMPCoreEvents_ScriptCommandEventHandler) Implements _WMPCoreEvents_Event.add_ScriptCommand
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_ScriptCommandDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first ScriptCommand helper equal to e. Example: after adding A, then B, then A
	''' again, the list is A, B, A; removing A takes out index 0 and leaves B and A advised.
	''' </summary>
	Public Sub remove_ScriptCommand(ByVal e As _WMPCoreEvents_ScriptCommandEventHandler) Implements _WMPCoreEvents_Event.remove_ScriptCommand
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_ScriptCommandDelegate) Is Nothing) AndAlso (helper.m_ScriptCommandDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers e for NewStream. The helper's cookie is written before its delegate field, and the
	''' helper enters the list only after both are set.
	''' </summary>
	Public Sub add_NewStream(ByVal e As _WMPCoreEvents_NewStreamEventHandler) Implements _WMPCoreEvents_Event.add_NewStream
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_NewStreamDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first NewStream helper equal to e. Its cookie goes to Unadvise on the same
	''' connection point that issued it, because m_ConnectionPoint is replaced only after the list
	''' has emptied.
	''' </summary>
	Public Sub remove_NewStream(ByVal e As _WMPCoreEvents_NewStreamEventHandler) Implements _WMPCoreEvents_Event.remove_NewStream
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_NewStreamDelegate) Is Nothing) AndAlso (helper.m_NewStreamDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for Disconnect with a fresh helper. An exception from Init or Advise reaches
	''' the caller and leaves the helper list as it was.
	''' </summary>
	Public Sub add_Disconnect(ByVal e As _WMPCoreEvents_DisconnectEventHandler) Implements _WMPCoreEvents_Event.add_Disconnect
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_DisconnectDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from Disconnect. Removal works by delegate equality alone, so the caller
	''' never needs the cookie, which stays on the helper.
	''' </summary>
	Public Sub remove_Disconnect(ByVal e As _WMPCoreEvents_DisconnectEventHandler) Implements _WMPCoreEvents_Event.remove_Disconnect
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_DisconnectDelegate) Is Nothing) AndAlso (helper.m_DisconnectDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a Buffering handler. While the list is not empty, every add_ reuses m_ConnectionPoint
	''' instead of asking the container again.
	''' </summary>
	Public Sub add_Buffering(ByVal e As _WMPCoreEvents_BufferingEventHandler) Implements _WMPCoreEvents_Event.add_Buffering
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_BufferingDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one Buffering registration of e and unadvises it. Other Buffering handlers, added
	''' earlier or later, stay connected.
	''' </summary>
	Public Sub remove_Buffering(ByVal e As _WMPCoreEvents_BufferingEventHandler) Implements _WMPCoreEvents_Event.remove_Buffering
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_BufferingDelegate) Is Nothing) AndAlso (helper.m_BufferingDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Stores e in the m_ErrorDelegate field of a newly advised helper. Handlers for Error and
	''' MediaError live in different fields, so each remover finds only its own.
	''' </summary>
	Public Sub add_Error(ByVal e As _WMPCoreEvents_ErrorEventHandler) Implements _WMPCoreEvents_Event.add_Error
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_ErrorDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Finds the first helper whose Error delegate equals e, removes it from the list, then
	''' unadvises its cookie. With no match, the method returns without side effects.
	''' </summary>
	Public Sub remove_Error(ByVal e As _WMPCoreEvents_ErrorEventHandler) Implements _WMPCoreEvents_Event.remove_Error
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_ErrorDelegate) Is Nothing) AndAlso (helper.m_ErrorDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for Warning using the shared steps: Init if needed, a new helper, Advise,
	''' record the cookie and delegate, then append.
	''' </summary>
	Public Sub add_Warning(ByVal e As _WMPCoreEvents_WarningEventHandler) Implements _WMPCoreEvents_Event.add_Warning
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_WarningDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Example: with helpers [Error, Warning e], cnt is 2. The loop skips index 0 because its
	''' Warning field is Nothing, removes index 1, and keeps the connection point because cnt was 2.
	''' </summary>
	Public Sub remove_Warning(ByVal e As _WMPCoreEvents_WarningEventHandler) Implements _WMPCoreEvents_Event.remove_Warning
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_WarningDelegate) Is Nothing) AndAlso (helper.m_WarningDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers an EndOfStream handler on its own connection. Nothing is checked against existing
	''' helpers, so duplicates are allowed and each one is advised separately.
	''' </summary>
	Public Sub add_EndOfStream(ByVal e As _WMPCoreEvents_EndOfStreamEventHandler) Implements _WMPCoreEvents_Event.add_EndOfStream
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_EndOfStreamDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first EndOfStream helper equal to e. If the list exists but has no such helper,
	''' the loop runs through all cnt entries and exits without changing anything.
	''' </summary>
	Public Sub remove_EndOfStream(ByVal e As _WMPCoreEvents_EndOfStreamEventHandler) Implements _WMPCoreEvents_Event.remove_EndOfStream
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_EndOfStreamDelegate) Is Nothing) AndAlso (helper.m_EndOfStreamDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds e for PositionChange. The helper list and the connection point are created together on
	''' the first add_, so neither is Nothing here once Init has returned.
	''' </summary>
	Public Sub add_PositionChange(ByVal e As _WMPCoreEvents_PositionChangeEventHandler) Implements _WMPCoreEvents_Event.add_PositionChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_PositionChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from PositionChange. Because of the lock, an add_ on another thread cannot
	''' run Init between this method's Unadvise and its release of the connection point.
	''' </summary>
	Public Sub remove_PositionChange(ByVal e As _WMPCoreEvents_PositionChangeEventHandler) Implements _WMPCoreEvents_Event.remove_PositionChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_PositionChangeDelegate) Is Nothing) AndAlso (helper.m_PositionChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for MarkerHit through a new helper and cookie that are appended to the shared
	''' list.
	''' </summary>
	Public Sub add_MarkerHit(ByVal e As _WMPCoreEvents_MarkerHitEventHandler) Implements _WMPCoreEvents_Event.add_MarkerHit
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MarkerHitDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one MarkerHit registration equal to e. Equality is checked on the stored delegate,
	''' so the instance passed here does not have to be the same object that was added.
	''' </summary>
	Public Sub remove_MarkerHit(ByVal e As _WMPCoreEvents_MarkerHitEventHandler) Implements _WMPCoreEvents_Event.remove_MarkerHit
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MarkerHitDelegate) Is Nothing) AndAlso (helper.m_MarkerHitDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a DurationUnitChange handler. Every add_ takes the same lock, so handlers added from
	''' several threads get distinct helpers and list positions.
	''' </summary>
	Public Sub add_DurationUnitChange(ByVal e As _WMPCoreEvents_DurationUnitChangeEventHandler) Implements _WMPCoreEvents_Event.add_DurationUnitChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_DurationUnitChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first DurationUnitChange helper matching e. If it was the only helper of any
	''' event, the connection point is released and the list dropped.
	''' </summary>
	Public Sub remove_DurationUnitChange(ByVal e As _WMPCoreEvents_DurationUnitChangeEventHandler) Implements _WMPCoreEvents_Event.remove_DurationUnitChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_DurationUnitChangeDelegate) Is Nothing) AndAlso (helper.m_DurationUnitChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers e for CdromMediaChange with a separately advised helper. Its cookie is kept so the
	''' same connection can be torn down later.
	''' </summary>
	Public Sub add_CdromMediaChange(ByVal e As _WMPCoreEvents_CdromMediaChangeEventHandler) Implements _WMPCoreEvents_Event.add_CdromMediaChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_CdromMediaChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from CdromMediaChange. The list is searched by index from 0 up to the count
	''' read at entry, and the search stops at the first match.
	''' </summary>
	Public Sub remove_CdromMediaChange(ByVal e As _WMPCoreEvents_CdromMediaChangeEventHandler) Implements _WMPCoreEvents_Event.remove_CdromMediaChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_CdromMediaChangeDelegate) Is Nothing) AndAlso (helper.m_CdromMediaChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a PlaylistChange handler. If the container does not expose the connection point, Init
	''' throws before any helper is created.
	''' </summary>
	Public Sub add_PlaylistChange(ByVal e As _WMPCoreEvents_PlaylistChangeEventHandler) Implements _WMPCoreEvents_Event.add_PlaylistChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_PlaylistChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one PlaylistChange registration of e. The cookie is unadvised on m_ConnectionPoint,
	''' which is not Nothing whenever the list is not Nothing.
	''' </summary>
	Public Sub remove_PlaylistChange(ByVal e As _WMPCoreEvents_PlaylistChangeEventHandler) Implements _WMPCoreEvents_Event.remove_PlaylistChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_PlaylistChangeDelegate) Is Nothing) AndAlso (helper.m_PlaylistChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for CurrentPlaylistChange, which is a separate helper field from
	''' PlaylistChange, so the two removers never match each other's helpers.
	''' </summary>
	Public Sub add_CurrentPlaylistChange(ByVal e As _WMPCoreEvents_CurrentPlaylistChangeEventHandler) Implements _WMPCoreEvents_Event.add_CurrentPlaylistChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_CurrentPlaylistChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first CurrentPlaylistChange helper equal to e, then unadvises it. Example: if a
	''' PlaylistChange helper holding the same method comes first in the list, it is skipped because
	''' its CurrentPlaylistChange field is Nothing.
	''' </summary>
	Public Sub remove_CurrentPlaylistChange(ByVal e As _WMPCoreEvents_CurrentPlaylistChangeEventHandler) Implements _WMPCoreEvents_Event.remove_CurrentPlaylistChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_CurrentPlaylistChangeDelegate) Is Nothing) AndAlso (helper.m_CurrentPlaylistChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a CurrentPlaylistItemAvailable handler through its own advised helper, appended after
	''' any helpers for other events.
	''' </summary>
	Public Sub add_CurrentPlaylistItemAvailable(ByVal e As _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler) Implements _WMPCoreEvents_Event.add_CurrentPlaylistItemAvailable
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_CurrentPlaylistItemAvailableDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from CurrentPlaylistItemAvailable. A repeated call after the only matching
	''' helper is gone finds no match and does nothing.
	''' </summary>
	Public Sub remove_CurrentPlaylistItemAvailable(ByVal e As _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler) Implements _WMPCoreEvents_Event.remove_CurrentPlaylistItemAvailable
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_CurrentPlaylistItemAvailableDelegate) Is Nothing) AndAlso (helper.m_CurrentPlaylistItemAvailableDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers e for MediaChange. The new helper joins the one list that all events share, so it
	''' counts toward cnt in every remover.
	''' </summary>
	Public Sub add_MediaChange(ByVal e As _WMPCoreEvents_MediaChangeEventHandler) Implements _WMPCoreEvents_Event.add_MediaChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one MediaChange registration equal to e. The connection point is released only when
	''' cnt was 1, that is, when no helper of any event remains.
	''' </summary>
	Public Sub remove_MediaChange(ByVal e As _WMPCoreEvents_MediaChangeEventHandler) Implements _WMPCoreEvents_Event.remove_MediaChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaChangeDelegate) Is Nothing) AndAlso (helper.m_MediaChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for CurrentMediaItemAvailable with its own Advise call and cookie.
	''' </summary>
	Public Sub add_CurrentMediaItemAvailable(ByVal e As _WMPCoreEvents_CurrentMediaItemAvailableEventHandler) Implements _WMPCoreEvents_Event.add_CurrentMediaItemAvailable
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_CurrentMediaItemAvailableDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first CurrentMediaItemAvailable helper matching e. Any later duplicates of the
	''' same handler stay advised until further remove_ calls.
	''' </summary>
	Public Sub remove_CurrentMediaItemAvailable(ByVal e As _WMPCoreEvents_CurrentMediaItemAvailableEventHandler) Implements _WMPCoreEvents_Event.remove_CurrentMediaItemAvailable
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_CurrentMediaItemAvailableDelegate) Is Nothing) AndAlso (helper.m_CurrentMediaItemAvailableDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a CurrentItemChange handler. The lazy Init check here is the same one every add_ method
	''' performs, so whichever event subscribes first opens the connection point.
	''' </summary>
	Public Sub add_CurrentItemChange(ByVal e As _WMPCoreEvents_CurrentItemChangeEventHandler) Implements _WMPCoreEvents_Event.add_CurrentItemChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_CurrentItemChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from CurrentItemChange. The helper is removed from the list first, then its
	''' cookie is passed to Unadvise.
	''' </summary>
	Public Sub remove_CurrentItemChange(ByVal e As _WMPCoreEvents_CurrentItemChangeEventHandler) Implements _WMPCoreEvents_Event.remove_CurrentItemChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_CurrentItemChangeDelegate) Is Nothing) AndAlso (helper.m_CurrentItemChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers e for MediaCollectionChange on a new helper and appends it under the instance
	''' lock.
	''' </summary>
	Public Sub add_MediaCollectionChange(ByVal e As _WMPCoreEvents_MediaCollectionChangeEventHandler) Implements _WMPCoreEvents_Event.add_MediaCollectionChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaCollectionChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one MediaCollectionChange registration equal to e. Helpers for the
	''' MediaCollectionAttribute events use other fields and are skipped.
	''' </summary>
	Public Sub remove_MediaCollectionChange(ByVal e As _WMPCoreEvents_MediaCollectionChangeEventHandler) Implements _WMPCoreEvents_Event.remove_MediaCollectionChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaCollectionChangeDelegate) Is Nothing) AndAlso (helper.m_MediaCollectionChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a MediaCollectionAttributeStringAdded handler; it is stored only in that field of its
	''' own new helper.
	''' </summary>
	Public Sub add_MediaCollectionAttributeStringAdded(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler) Implements _WMPCoreEvents_Event.add_MediaCollectionAttributeStringAdded
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaCollectionAttributeStringAddedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first MediaCollectionAttributeStringAdded helper equal to e. If that left the
	''' list empty, the connection point is released so the next subscription starts over.
	''' </summary>
	Public Sub remove_MediaCollectionAttributeStringAdded(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler) Implements _WMPCoreEvents_Event.remove_MediaCollectionAttributeStringAdded
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaCollectionAttributeStringAddedDelegate) Is Nothing) AndAlso (helper.m_MediaCollectionAttributeStringAddedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for MediaCollectionAttributeStringRemoved with a separately advised helper and
	''' cookie.
	''' </summary>
	Public Sub add_MediaCollectionAttributeStringRemoved(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler) Implements _WMPCoreEvents_Event.add_MediaCollectionAttributeStringRemoved
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaCollectionAttributeStringRemovedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes one MediaCollectionAttributeStringRemoved handler equal to e. Handlers for the
	''' Added and Changed variants stay connected.
	''' </summary>
	Public Sub remove_MediaCollectionAttributeStringRemoved(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler) Implements _WMPCoreEvents_Event.remove_MediaCollectionAttributeStringRemoved
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaCollectionAttributeStringRemovedDelegate) Is Nothing) AndAlso (helper.m_MediaCollectionAttributeStringRemovedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a MediaCollectionAttributeStringChanged handler. Init runs first only if no connection
	''' point is currently held.
	''' </summary>
	Public Sub add_MediaCollectionAttributeStringChanged(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler) Implements _WMPCoreEvents_Event.add_MediaCollectionAttributeStringChanged
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaCollectionAttributeStringChangedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first MediaCollectionAttributeStringChanged helper matching e and unadvises it.
	''' When no helper matches, both fields keep their current values.
	''' </summary>
	Public Sub remove_MediaCollectionAttributeStringChanged(ByVal e As _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler) Implements _WMPCoreEvents_Event.remove_MediaCollectionAttributeStringChanged
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaCollectionAttributeStringChangedDelegate) Is Nothing) AndAlso (helper.m_MediaCollectionAttributeStringChangedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers e for PlaylistCollectionChange through a new helper appended to the shared list.
	''' </summary>
	Public Sub add_PlaylistCollectionChange(ByVal e As _WMPCoreEvents_PlaylistCollectionChangeEventHandler) Implements _WMPCoreEvents_Event.add_PlaylistCollectionChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_PlaylistCollectionChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from PlaylistCollectionChange. Example: with helpers
	''' [PlaylistCollectionChange e, ModeChange], cnt is 2, index 0 matches and is removed, and the
	''' ModeChange helper keeps the connection point alive.
	''' </summary>
	Public Sub remove_PlaylistCollectionChange(ByVal e As _WMPCoreEvents_PlaylistCollectionChangeEventHandler) Implements _WMPCoreEvents_Event.remove_PlaylistCollectionChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_PlaylistCollectionChangeDelegate) Is Nothing) AndAlso (helper.m_PlaylistCollectionChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for PlaylistCollectionPlaylistAdded; every such call advises a fresh helper,
	''' even for a handler already subscribed.
	''' </summary>
	Public Sub add_PlaylistCollectionPlaylistAdded(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler) Implements _WMPCoreEvents_Event.add_PlaylistCollectionPlaylistAdded
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_PlaylistCollectionPlaylistAddedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one PlaylistCollectionPlaylistAdded registration equal to e, searching from the
	''' oldest helper forward.
	''' </summary>
	Public Sub remove_PlaylistCollectionPlaylistAdded(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler) Implements _WMPCoreEvents_Event.remove_PlaylistCollectionPlaylistAdded
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_PlaylistCollectionPlaylistAddedDelegate) Is Nothing) AndAlso (helper.m_PlaylistCollectionPlaylistAddedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a PlaylistCollectionPlaylistRemoved handler with its own cookie, kept on the helper for
	''' the matching remove_ call.
	''' </summary>
	Public Sub add_PlaylistCollectionPlaylistRemoved(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler) Implements _WMPCoreEvents_Event.add_PlaylistCollectionPlaylistRemoved
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_PlaylistCollectionPlaylistRemovedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first PlaylistCollectionPlaylistRemoved helper equal to e. A helper for
	''' PlaylistCollectionPlaylistAdded holding the same delegate is not matched, because a
	''' different field is compared.
	''' </summary>
	Public Sub remove_PlaylistCollectionPlaylistRemoved(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler) Implements _WMPCoreEvents_Event.remove_PlaylistCollectionPlaylistRemoved
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_PlaylistCollectionPlaylistRemovedDelegate) Is Nothing) AndAlso (helper.m_PlaylistCollectionPlaylistRemovedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for PlaylistCollectionPlaylistSetAsDeleted following the shared steps, all
	''' under the instance lock.
	''' </summary>
	Public Sub add_PlaylistCollectionPlaylistSetAsDeleted(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler) Implements _WMPCoreEvents_Event.add_PlaylistCollectionPlaylistSetAsDeleted
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_PlaylistCollectionPlaylistSetAsDeletedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes one PlaylistCollectionPlaylistSetAsDeleted handler equal to e. Nothing happens
	''' if no handler of any event has been added since the last full release.
	''' </summary>
	Public Sub remove_PlaylistCollectionPlaylistSetAsDeleted(ByVal e As _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler) Implements _WMPCoreEvents_Event.remove_PlaylistCollectionPlaylistSetAsDeleted
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_PlaylistCollectionPlaylistSetAsDeletedDelegate) Is Nothing) AndAlso (helper.m_PlaylistCollectionPlaylistSetAsDeletedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a ModeChange handler. When the list already exists, the helper joins it and
	''' m_ConnectionPoint is reused unchanged.
	''' </summary>
	Public Sub add_ModeChange(ByVal e As _WMPCoreEvents_ModeChangeEventHandler) Implements _WMPCoreEvents_Event.add_ModeChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_ModeChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first ModeChange helper matching e, then unadvises its cookie. If it was the
	''' last helper, both shared fields return to Nothing.
	''' </summary>
	Public Sub remove_ModeChange(ByVal e As _WMPCoreEvents_ModeChangeEventHandler) Implements _WMPCoreEvents_Event.remove_ModeChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_ModeChangeDelegate) Is Nothing) AndAlso (helper.m_ModeChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers e for MediaError in its own helper, which is separate from any helper holding an
	''' Error handler.
	''' </summary>
	Public Sub add_MediaError(ByVal e As _WMPCoreEvents_MediaErrorEventHandler) Implements _WMPCoreEvents_Event.add_MediaError
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaErrorDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one MediaError registration equal to e. Handlers stored in m_ErrorDelegate are not
	''' considered.
	''' </summary>
	Public Sub remove_MediaError(ByVal e As _WMPCoreEvents_MediaErrorEventHandler) Implements _WMPCoreEvents_Event.remove_MediaError
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaErrorDelegate) Is Nothing) AndAlso (helper.m_MediaErrorDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for OpenPlaylistSwitch with a new helper and Advise call.
	''' </summary>
	Public Sub add_OpenPlaylistSwitch(ByVal e As _WMPCoreEvents_OpenPlaylistSwitchEventHandler) Implements _WMPCoreEvents_Event.add_OpenPlaylistSwitch
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_OpenPlaylistSwitchDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes e from OpenPlaylistSwitch. Once a match is found and removed, the loop exits,
	''' so the count read at entry is never used on the shortened list.
	''' </summary>
	Public Sub remove_OpenPlaylistSwitch(ByVal e As _WMPCoreEvents_OpenPlaylistSwitchEventHandler) Implements _WMPCoreEvents_Event.remove_OpenPlaylistSwitch
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_OpenPlaylistSwitchDelegate) Is Nothing) AndAlso (helper.m_OpenPlaylistSwitchDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a DomainChange handler through its own advised helper appended to the shared list.
	''' </summary>
	Public Sub add_DomainChange(ByVal e As _WMPCoreEvents_DomainChangeEventHandler) Implements _WMPCoreEvents_Event.add_DomainChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_DomainChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes the first DomainChange helper equal to e and unadvises it; any other helpers keep
	''' their connections and cookies.
	''' </summary>
	Public Sub remove_DomainChange(ByVal e As _WMPCoreEvents_DomainChangeEventHandler) Implements _WMPCoreEvents_Event.remove_DomainChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_DomainChangeDelegate) Is Nothing) AndAlso (helper.m_DomainChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Registers e for StringCollectionChange; if no connection point is held, Init runs first and
	''' creates an empty list to receive this helper.
	''' </summary>
	Public Sub add_StringCollectionChange(ByVal e As _WMPCoreEvents_StringCollectionChangeEventHandler) Implements _WMPCoreEvents_Event.add_StringCollectionChange
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_StringCollectionChangeDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one StringCollectionChange registration matching e. It follows the same release rule
	''' as the other removers: the connection point is released only when cnt was 1.
	''' </summary>
	Public Sub remove_StringCollectionChange(ByVal e As _WMPCoreEvents_StringCollectionChangeEventHandler) Implements _WMPCoreEvents_Event.remove_StringCollectionChange
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_StringCollectionChangeDelegate) Is Nothing) AndAlso (helper.m_StringCollectionChangeDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Subscribes e for MediaCollectionMediaAdded with a separately advised helper and cookie.
	''' </summary>
	Public Sub add_MediaCollectionMediaAdded(ByVal e As _WMPCoreEvents_MediaCollectionMediaAddedEventHandler) Implements _WMPCoreEvents_Event.add_MediaCollectionMediaAdded
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaCollectionMediaAddedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Unsubscribes the first MediaCollectionMediaAdded helper equal to e. Helpers for
	''' MediaCollectionMediaRemoved hold their handler in a different field and are skipped.
	''' </summary>
	Public Sub remove_MediaCollectionMediaAdded(ByVal e As _WMPCoreEvents_MediaCollectionMediaAddedEventHandler) Implements _WMPCoreEvents_Event.remove_MediaCollectionMediaAdded
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaCollectionMediaAddedDelegate) Is Nothing) AndAlso (helper.m_MediaCollectionMediaAddedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	''' <summary>
	''' Adds a MediaCollectionMediaRemoved handler. Like every add_ method, it advises before
	''' appending, so a failed Advise leaves no entry behind.
	''' </summary>
	Public Sub add_MediaCollectionMediaRemoved(ByVal e As _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler) Implements _WMPCoreEvents_Event.add_MediaCollectionMediaRemoved
		SyncLock Me
			
			If (m_ConnectionPoint Is Nothing) Then
				Init()
			End If
			
			Dim helper As _WMPCoreEvents_SinkHelper = New _WMPCoreEvents_SinkHelper()
			Dim iCookie As Integer
			m_ConnectionPoint.Advise(helper, iCookie)
			helper.m_dwCookie = iCookie
			helper.m_MediaCollectionMediaRemovedDelegate = e
			m_aEventSinkHelpers.Add(helper)
		End SyncLock
	End Sub
	''' <summary>
	''' Removes one MediaCollectionMediaRemoved registration equal to e. If no helpers of any event
	''' remain afterwards, the connection point is released and the list is set to Nothing.
	''' </summary>
	Public Sub remove_MediaCollectionMediaRemoved(ByVal e As _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler) Implements _WMPCoreEvents_Event.remove_MediaCollectionMediaRemoved
		SyncLock Me
			If Not (m_aEventSinkHelpers Is Nothing) Then
				
				Dim cnt As Integer = m_aEventSinkHelpers.Count
				Dim index As Integer = 0
				Do While (index < cnt)
					Dim helper As _WMPCoreEvents_SinkHelper = CType(m_aEventSinkHelpers(index), _WMPCoreEvents_SinkHelper)
					If (Not (helper.m_MediaCollectionMediaRemovedDelegate) Is Nothing) AndAlso (helper.m_MediaCollectionMediaRemovedDelegate.Equals(e)) Then
						
						m_aEventSinkHelpers.RemoveAt(index)
						m_ConnectionPoint.Unadvise(helper.m_dwCookie)
						
						If (cnt = 1) Then
							Marshal.ReleaseComObject(m_ConnectionPoint)
							m_ConnectionPoint = Nothing
							m_aEventSinkHelpers = Nothing
						End If
						Exit Do
					End If
					index = (index + 1)
				Loop
			End If
		End SyncLock
	End Sub
	
	''' <summary>
	''' Only casts and stores the container; no COM call is made until the first add_. An object
	''' that does not implement IConnectionPointContainer fails here with InvalidCastException.
	''' </summary>
	Public Sub New(ByVal container As Object)
		m_ConnectionPointContainer = CType(container, IConnectionPointContainer)
	End Sub
	''' <summary>
	''' Calls Finalize directly, then SuppressFinalize, so the runtime does not schedule its own
	''' finalizer call for this instance afterwards. Helpers still in the list and m_ConnectionPoint
	''' are released only by the remove_ methods, not here.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		Me.Finalize()
		GC.SuppressFinalize(Me)
	End Sub
End Class
End Namespace
