' Keeps an in-memory event log for each transaction, keyed by a status ID string, behind one
' shared instance. Callers append events with AddEventEntry, which creates the list together with
' the first event for an ID. They read events back either as the whole history or as the newest
' entry, and drop the ID with RemoveTransaction. Every read and write of the dictionary happens
' under a lock on the dictionary itself, so concurrent callers never interleave inside it. Client
' lookups depend on status IDs that begin with the client ID followed by a hyphen.
Imports System
Imports System.Collections.Generic

Imports Ixdara.PAYwarePC.Server

Namespace Server

    Public Class TransactionStatus

        ''' <summary>
        ''' Private, so the only instance is the one held in _instance.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Maps each status ID to its events in the order they were added; each list is created
        ''' holding its first event.
        ''' </summary>
        Private _currentTransactions As New Dictionary(Of String, List(Of EventEntry))

        ''' <summary>
        ''' Created when the class is first initialized, so every caller of Instance shares this one
        ''' dictionary.
        ''' </summary>
        Private Shared ReadOnly _instance As TransactionStatus = New TransactionStatus()
        Public Shared Function Instance() As TransactionStatus
            Return _instance
        End Function


        ''' <summary>
        ''' Returns every stored status ID whose text starts with the client ID and a hyphen. For
        ''' client 12, "12-5" matches but "123-5" does not, because the hyphen ends the prefix. The
        ''' result is an empty list when nothing matches.
        ''' </summary>
        Public Function GetTransactionTraceIDsByClientID(ByVal clientId As Long) As List(Of String)
            Dim statusIDs As New List(Of String)
            SyncLock _currentTransactions
                For Each key As String In _currentTransactions.Keys
                    If key.StartsWith(clientId & "-") Then
                        statusIDs.Add(key)
                    End If
                Next
            End SyncLock
            Return statusIDs
        End Function

        ''' <summary>
        ''' Returns the stored list object for the ID, not a copy, so events added later for that ID
        ''' show up in it. Throws ArgumentNullException for a null or empty ID and ArgumentException
        ''' for an unknown one.
        ''' </summary>
        Public Function GetTransactionEventHistory(ByVal statusId As String) As List(Of EventEntry)
            If String.IsNullOrEmpty(statusId) Then
                Throw New ArgumentNullException("statusId")
            End If
            Dim result As List(Of EventEntry)
            SyncLock _currentTransactions
                If Not _currentTransactions.ContainsKey(statusId) Then
                    Throw New ArgumentException(String.Format("No current transaction found with Status ID '{0}'", statusId))
                End If
                result = _currentTransactions(statusId)
            End SyncLock

            Return result
        End Function

        Public Function GetLastTransactionEvent(ByVal statusId As String) As EventEntry
            If String.IsNullOrEmpty(statusId) Then
                Throw New ArgumentNullException("statusId")
            End If
            Dim result As EventEntry
            Dim lastIndex As Integer
            SyncLock _currentTransactions
                If Not _currentTransactions.ContainsKey(statusId) Then
                    Throw New ArgumentException(String.Format("No current transaction found with Status ID '{0}'", statusId))
                End If
                ' The newest event is the last element, since AddEventEntry only appends to the
                ' end.
                lastIndex = _currentTransactions(statusId).Count - 1
                result = _currentTransactions(statusId)(lastIndex)
            End SyncLock

            Return result
        End Function

        Public Sub AddEventEntry(ByVal statusId As String, ByVal ee As EventEntry)
            If String.IsNullOrEmpty(statusId) Then
                Throw New ArgumentNullException("statusId")
            End If
            If ee Is Nothing Then
                Throw New ArgumentNullException("ee")
            End If

            ' The check and the add happen under one lock, so two first events for the same ID
            ' cannot both try to create the list, which would make Dictionary.Add throw on the
            ' duplicate key.
            SyncLock _currentTransactions
                If _currentTransactions.ContainsKey(statusId) Then
                    _currentTransactions(statusId).Add(ee)
                Else
                    Dim eventList As New List(Of EventEntry)()
                    eventList.Add(ee)
                    _currentTransactions.Add(statusId, eventList)
                End If
            End SyncLock
        End Sub

        Public Sub RemoveTransaction(ByVal statusId As String)
            If String.IsNullOrEmpty(statusId) Then
                Throw New ArgumentNullException("statusId")
            End If

            SyncLock _currentTransactions
                ' Removing an ID that is not present does nothing, because Dictionary.Remove just
                ' returns False.
                _currentTransactions.Remove(statusId)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Builds an EventEntry from its parts and routes it through the other overload; the
        ''' eventName check mirrors the one in the EventEntry constructor.
        ''' </summary>
        Public Sub AddEventEntry(ByVal statusId As String, ByVal eventName As String, ByVal eventTime As DateTime, ByVal message As String)
            If String.IsNullOrEmpty(statusId) Then
                Throw New ArgumentNullException("statusId")
            End If
            If String.IsNullOrEmpty(eventName) Then
                Throw New ArgumentNullException("eventName")
            End If

            Dim ee As New EventEntry(eventName, eventTime, message)
            AddEventEntry(statusId, ee)
        End Sub

    End Class

    ''' <summary>
    ''' Serializable record of one event: its name, when it happened and a status message; all three
    ''' properties are data members.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute()> _
    Public Class EventEntry
        
        Private _event As String
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EventName() As String
            Get
                Return _event
            End Get
            Set(ByVal value As String)
                _event = value
            End Set
        End Property

        Private _eventTime As DateTime
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EventTime() As DateTime
            Get
                Return _eventTime
            End Get
            Set(ByVal value As DateTime)
                _eventTime = value
            End Set
        End Property

        Private _statusMessage As String
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StatusMessage() As String
            Get
                Return _statusMessage
            End Get
            Set(ByVal value As String)
                _statusMessage = value
            End Set
        End Property

        ''' <summary>
        ''' A null or empty event name is rejected, while the message may be null.
        ''' </summary>
        Public Sub New(ByVal eventName As String, ByVal eventTime As DateTime, ByVal statusMessage As String)
            If String.IsNullOrEmpty(eventName) Then
                Throw New ArgumentNullException("eventName")
            End If
            _event = eventName
            _eventTime = eventTime
            _statusMessage = statusMessage
        End Sub

    End Class

End Namespace
