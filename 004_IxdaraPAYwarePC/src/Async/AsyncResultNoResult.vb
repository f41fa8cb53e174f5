' AsyncResultNoResult: the IAsyncResult of an asynchronous operation that gives no result; the base
' of AsyncResult(Of TResult). Written for this library from AsyncResult.vb's calls.
Imports System.Threading

Namespace Async
''' <summary>
''' Completes once through SetAsCompleted, which records any exception, signals the wait handle (if
''' one was asked for) and invokes the callback. EndInvoke waits for completion and rethrows the
''' recorded exception.
''' </summary>
Public Class AsyncResultNoResult
    Implements IAsyncResult

    Private ReadOnly _callback As AsyncCallback
    Private ReadOnly _state As Object
    Private ReadOnly _lock As New Object
    Private _completed As Boolean
    Private _completedSynchronously As Boolean
    Private _waitHandle As ManualResetEvent
    Private _exception As Exception

    Public Sub New(ByVal cb As AsyncCallback, ByVal state As Object)
        _callback = cb
        _state = state
    End Sub

    Public Sub SetAsCompleted(ByVal exception As Exception, ByVal completedSynchronously As Boolean)
        SyncLock _lock
            If _completed Then
                Throw New InvalidOperationException("The result has already been completed.")
            End If
            _exception = exception
            _completedSynchronously = completedSynchronously
            _completed = True
            If _waitHandle IsNot Nothing Then _waitHandle.Set()
        End SyncLock
        If _callback IsNot Nothing Then _callback(Me)
    End Sub

    Public Sub EndInvoke()
        If Not IsCompleted Then
            AsyncWaitHandle.WaitOne()
        End If
        If _exception IsNot Nothing Then Throw _exception
    End Sub

    Public ReadOnly Property AsyncState() As Object Implements IAsyncResult.AsyncState
        Get
            Return _state
        End Get
    End Property

    Public ReadOnly Property AsyncWaitHandle() As WaitHandle Implements IAsyncResult.AsyncWaitHandle
        Get
            SyncLock _lock
                If _waitHandle Is Nothing Then _waitHandle = New ManualResetEvent(_completed)
                Return _waitHandle
            End SyncLock
        End Get
    End Property

    Public ReadOnly Property CompletedSynchronously() As Boolean Implements IAsyncResult.CompletedSynchronously
        Get
            Return _completedSynchronously
        End Get
    End Property

    Public ReadOnly Property IsCompleted() As Boolean Implements IAsyncResult.IsCompleted
        Get
            SyncLock _lock
                Return _completed
            End SyncLock
        End Get
    End Property
End Class
End Namespace
