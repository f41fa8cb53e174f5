Imports System

Namespace Async
''' <summary>
''' An implementation of the Asynchronous Result using a result type
''' and which completes synchronously.
''' </summary>
''' <typeparam name="TResult">Specifies the type of the result.</typeparam>
Public Class AsyncResult(Of TResult)
    Inherits AsyncResultNoResult

    ''' <summary>The result of this AsyncResult</summary>
    Private _result As TResult

    ''' <summary>Initialize the AsyncResult.</summary>
    ''' <param name="cb">The AsyncCallback to be invoked upon this result's completion.</param>
    ''' <param name="state">The state object to be stored in this result.</param>
    Public Sub New(ByVal cb As AsyncCallback, ByVal state As Object)
        ' Nothing is stored here, so _result keeps the default of TResult until the typed
        ' SetAsCompleted overload runs.
        MyBase.New(cb, state)
    End Sub

    ''' <summary>Complete the asynchronous result, storing the supplied result and event.</summary>
    ''' <param name="result">The result of the asynchronous operation.</param>
    ''' <param name="completedSynchronously">Whether the operation completed synchronously.</param>
    Public Overloads Sub SetAsCompleted(ByVal result As TResult, ByVal completedSynchronously As Boolean)
        ' Store the result
        _result = result
        ' Let the base know we're done
        MyBase.SetAsCompleted(Nothing, completedSynchronously)
    End Sub

    ''' <summary>End the invocation of the asynchronous result.</summary>
    ''' <returns>The result of the asynchronous operation.</returns>
    Public Overloads Function EndInvoke() As TResult
        ' SetAsCompleted assigns _result before it passes completion to the base class, so the
        ' value read below has already been stored by then.
        MyBase.EndInvoke()
        Return _result
    End Function
End Class
End Namespace
