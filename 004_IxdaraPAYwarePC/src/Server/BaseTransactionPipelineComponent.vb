Imports Ixdara.PAYwarePC.Server.BusinessEntities

Namespace Server
    ''' <summary>
    ''' Base transactional pipeline component, derived from the ITransactionPipelineComponent interface.
    ''' </summary>
    Public MustInherit Class BaseTransactionPipelineComponent

        Implements ITransactionPipelineComponent

#Region "Private Member Variables"

        ''' <summary>
        ''' Prefix for every event entry written by UpdateTransactionStatus. It stays Nothing until
        ''' a derived class sets ComponentName, and then entries read like ".HandleTransaction".
        ''' </summary>
        Private _componentName As String
        ''' <summary>
        ''' Time of the previous timed call on this instance. The zero Date (Nothing) means no call
        ''' has been timed yet.
        ''' </summary>
        Private _executionTime As Date
        ''' <summary>
        ''' Each async caller is created on the first Begin call and then kept, because the matching
        ''' End must call EndInvoke on the delegate that started the operation.
        ''' </summary>
        Private _handleCaller As AsyncHandleTransaction
        Private _handleReportCaller As AsyncHandleReportTransaction
        Private _completeCaller As AsyncCompleteTransaction
        Private _completeReportCaller As AsyncCompleteReportTransaction
        ''' <summary>
        ''' Only Dispose sets this, and it is never cleared. Once it is true, nearly every member
        ''' throws ObjectDisposedException.
        ''' </summary>
        Private _isDisposed As Boolean
        Private _serverInstance As IServerInstance

#End Region

#Region "Delegate Definitions"
        ''' <summary>
        ''' ByRef on these delegate parameters lets EndInvoke return the transaction as the handler
        ''' left it. Begin/EndInvoke on them run the handler on a thread-pool thread.
        ''' </summary>
        Private Delegate Function AsyncHandleTransaction(ByRef tx As PaymentTransaction) As PaymentTransaction
        Private Delegate Sub AsyncCompleteTransaction(ByRef tx As PaymentTransaction, ByVal result As TransactionStatusCode)
        Private Delegate Function AsyncHandleReportTransaction(ByRef tx As ReportTransaction) As ReportTransaction
        Private Delegate Sub AsyncCompleteReportTransaction(ByRef tx As ReportTransaction, ByVal result As TransactionStatusCode)
#End Region

#Region "Constructors"

        Public Sub New()
        End Sub

#End Region

#Region "Public Methods"

        ''' <summary>
        ''' Provides complete event for the given Transaction.  This is where you would handle rollback
        ''' or commit business rules.
        ''' </summary>
        ''' <param name="tx">The transaction to complete.</param>
        ''' <param name="result">The result status code.  A TransactionStatusCode value.</param>
        ''' <exception cref="System.ObjectDisposedException">If instance has already been disposed.</exception>
        ''' <exception cref="System.ArgumentNullException">If tx is null.</exception>
        ''' <exception cref="System.ComponentModel.InvalidEnumArgumentException">If result is not a valid TransactionStatusCode.</exception>
        Public Overridable Sub CompleteTransaction(ByRef tx As PaymentTransaction, ByVal result As TransactionStatusCode) Implements ITransactionPipelineComponent.CompleteTransaction
            ' The disposed check comes before the argument checks, so a disposed instance reports
            ' ObjectDisposedException even when tx is Nothing.
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            ' IsDefined accepts only values named in TransactionStatusCode. An integer cast to the
            ' enum that matches no member is rejected here.
            If Not System.Enum.IsDefined(GetType(TransactionStatusCode), result) Then
                Throw New System.ComponentModel.InvalidEnumArgumentException("result", result, GetType(TransactionStatusCode))
            End If

            ' The ticks measure the time since the previous timed call of any pipeline method on
            ' this instance, not how long this call takes. A tick is 100 ns, so calls 250 ms apart
            ' give 2,500,000.
            Dim ticks As Long = CalculateExecutionTime()
            UpdatePerfCounter(ticks)
            ' RESERVED_1 is the key of this transaction's status log. The entry is named
            ' "<ComponentName>.CompleteTransaction".
            UpdateTransactionStatus(tx.RESERVED_1, "CompleteTransaction", "Processing.")
        End Sub
        
        ''' <summary>
        ''' The primary business method for the payment transaction.
        ''' </summary>
        ''' <param name="tx">The payment transaction to process.</param>
        ''' <returns>A payment transaction object.</returns>
        Public Overridable Function HandleTransaction(ByRef tx As PaymentTransaction) As PaymentTransaction Implements ITransactionPipelineComponent.HandleTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")

            ' An override that never calls MyBase.HandleTransaction also skips the timing, the
            ' performance counter and the status entry.
            Dim ticks As Long = CalculateExecutionTime()
            UpdatePerfCounter(ticks)
            UpdateTransactionStatus(tx.RESERVED_1, "HandleTransaction", "Processing.")

            ' Returns the same instance it received; nothing is copied.
            Return tx
        End Function

        ''' <summary>
        ''' Defines the begin version of the HandleTransaction method.
        ''' </summary>
        ''' <param name="tx">The payment transaction to process.</param>
        ''' <param name="callback">An AsyncCallback delegate that is invoked when the asynchronous operation completes.</param>
        ''' <returns>An IAsyncResult that references the asynchronous operation.</returns>
        Public Function BeginHandleTransaction(ByRef tx As PaymentTransaction, ByVal callback As AsyncCallback) As IAsyncResult Implements ITransactionPipelineComponent.BeginHandleTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")

            If _handleCaller Is Nothing Then
                ' AddressOf on an Overridable method binds virtually, so the delegate runs the
                ' derived HandleTransaction.
                _handleCaller = New AsyncHandleTransaction(AddressOf HandleTransaction)
            End If
            ' tx goes into the async call by value, so the caller's variable is updated only by
            ' EndHandleTransaction. No state object is passed, so AsyncState on the result is
            ' Nothing.
            Return _handleCaller.BeginInvoke(tx, callback, Nothing)
        End Function

        ''' <summary>
        ''' Defines the begin version of the HandleTransaction method.
        ''' </summary>
        ''' <param name="tx">The payment transaction to process.</param>
        ''' <returns>An IAsyncResult that references the asynchronous operation.</returns>
        Public Function BeginHandleTransaction(ByRef tx As PaymentTransaction) As IAsyncResult Implements ITransactionPipelineComponent.BeginHandleTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")

            ' With no callback, completion can be observed only through the returned IAsyncResult,
            ' by polling or waiting, followed by EndHandleTransaction.
            Return BeginHandleTransaction(tx, Nothing)
        End Function

        ''' <summary>
        ''' Waits for the pending asynchronous HandleTransaction to complete.
        ''' </summary>
        ''' <param name="tx">On return, contains the processed PaymentTransaction object.</param>
        ''' <param name="ar">The reference to the pending asynchronous request to finish.</param>
        Public Sub EndHandleTransaction(ByRef tx As PaymentTransaction, ByVal ar As System.IAsyncResult) Implements ITransactionPipelineComponent.EndHandleTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            ' tx must be non-null even though EndInvoke overwrites it.
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If ar Is Nothing Then Throw New System.ArgumentNullException("ar")
            ' This only shows that some Begin call happened on this instance. Matching ar to its
            ' own call is left to EndInvoke.
            If _handleCaller Is Nothing Then
                Throw New System.InvalidOperationException("Attempeted EndHandleTransaction before BeginHandleTransaction")
            End If

            ' Blocks until the handler finishes. It writes the handler's final ByRef tx into the
            ' caller's variable and rethrows any exception the handler raised.
            _handleCaller.EndInvoke(tx, ar)
        End Sub

        ''' <summary>
        ''' Defines the begin version of the CompleteTransaction method.
        ''' </summary>
        ''' <param name="tx">The transaction to complete.</param>
        ''' <param name="result">The result status code.  A TransactionStatusCode value.</param>
        ''' <param name="callback">An AsyncCallback delegate that is invoked when the asynchronous operation completes.</param>
        ''' <returns>An IAsyncResult that references the asynchronous operation.</returns>
        ''' <exception cref="System.ObjectDisposedException">If instance has already been disposed.</exception>
        ''' <exception cref="System.ArgumentNullException">If tx is null.</exception>
        ''' <exception cref="System.ComponentModel.InvalidEnumArgumentException">If result is not a valid TransactionStatusCode.</exception>
        Public Function BeginCompleteTransaction(ByRef tx As PaymentTransaction, ByVal result As TransactionStatusCode, ByVal callback As AsyncCallback) As System.IAsyncResult Implements ITransactionPipelineComponent.BeginCompleteTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If Not System.Enum.IsDefined(GetType(TransactionStatusCode), result) Then
                Throw New System.ComponentModel.InvalidEnumArgumentException("result", result, GetType(TransactionStatusCode))
            End If

            If _completeCaller Is Nothing Then
                ' Binds virtually, so a derived CompleteTransaction with commit or rollback rules
                ' is what runs.
                _completeCaller = New AsyncCompleteTransaction(AddressOf CompleteTransaction)
            End If
            Return _completeCaller.BeginInvoke(tx, result, callback, Nothing)
        End Function

        ''' <summary>
        ''' Defines the begin version of the CompleteTransaction method.
        ''' </summary>
        ''' <param name="tx">The transaction to complete.</param>
        ''' <param name="result">The result status code.  A TransactionStatusCode value.</param>
        ''' <returns>An IAsyncResult that references the asynchronous operation.</returns>
        ''' <exception cref="System.ObjectDisposedException">If instance has already been disposed.</exception>
        ''' <exception cref="System.ArgumentNullException">If tx is null.</exception>
        ''' <exception cref="System.ComponentModel.InvalidEnumArgumentException">If result is not a valid TransactionStatusCode.</exception>
        Public Function BeginCompleteTransaction(ByRef tx As PaymentTransaction, ByVal result As TransactionStatusCode) As System.IAsyncResult Implements ITransactionPipelineComponent.BeginCompleteTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If Not System.Enum.IsDefined(GetType(TransactionStatusCode), result) Then
                Throw New System.ComponentModel.InvalidEnumArgumentException("result", result, GetType(TransactionStatusCode))
            End If

            Return BeginCompleteTransaction(tx, result, Nothing)
        End Function

        Public Sub EndCompleteTransaction(ByRef tx As PaymentTransaction, ByVal ar As System.IAsyncResult) Implements ITransactionPipelineComponent.EndCompleteTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If ar Is Nothing Then Throw New System.ArgumentNullException("ar")
            If _completeCaller Is Nothing Then
                Throw New System.InvalidOperationException("Attempeted EndCompleteTransaction before BeginCompleteTransaction")
            End If

            ' Blocks until CompleteTransaction finishes. Exceptions from it surface here, and tx
            ' receives the handler's ByRef value.
            _completeCaller.EndInvoke(tx, ar)
        End Sub

        Public Overridable Sub CompleteReportTransaction(ByRef tx As ReportTransaction, ByVal result As TransactionStatusCode) Implements ITransactionPipelineComponent.CompleteReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then
                Throw New System.ArgumentNullException("tx")
            End If
            If Not System.Enum.IsDefined(GetType(TransactionStatusCode), result) Then
                Throw New System.ComponentModel.InvalidEnumArgumentException("result", result, GetType(TransactionStatusCode))
            End If

            Dim ticks As Long = CalculateExecutionTime()
            UpdatePerfCounter(ticks)

            ' This is logged under "CompleteTransaction", the same label the payment path uses, so
            ' the event entries don't show which kind of transaction completed.
            UpdateTransactionStatus(tx.RESERVED_1, "CompleteTransaction", "Processing.")
        End Sub

        Public Overridable Function HandleReportTransaction(ByRef tx As ReportTransaction) As ReportTransaction Implements ITransactionPipelineComponent.HandleReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")

            Dim ticks As Long = CalculateExecutionTime()
            UpdatePerfCounter(ticks)
            UpdateTransactionStatus(tx.RESERVED_1, "HandleTransaction", "Processing.")

            Return tx
        End Function

        Public Function BeginHandleReportTransaction(ByRef tx As ReportTransaction, ByVal callback As System.AsyncCallback) As System.IAsyncResult Implements ITransactionPipelineComponent.BeginHandleReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")

            ' Report calls keep their own delegate, separate from payment calls, so each End must
            ' pair with a Begin of the same kind.
            If _handleReportCaller Is Nothing Then
                _handleReportCaller = New AsyncHandleReportTransaction(AddressOf HandleReportTransaction)
            End If
            Return _handleReportCaller.BeginInvoke(tx, callback, Nothing)
        End Function

        Public Function BeginHandleReportTransaction(ByRef tx As ReportTransaction) As System.IAsyncResult Implements ITransactionPipelineComponent.BeginHandleReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")

            Return BeginHandleReportTransaction(tx, Nothing)
        End Function

        Public Sub EndHandleReportTransaction(ByRef tx As ReportTransaction, ByVal ar As System.IAsyncResult) Implements ITransactionPipelineComponent.EndHandleReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If ar Is Nothing Then Throw New System.ArgumentNullException("ar")
            If _handleReportCaller Is Nothing Then
                Throw New System.InvalidOperationException("Attempeted EndHandleReportTransaction before BeginHandleReportTransaction")
            End If

            _handleReportCaller.EndInvoke(tx, ar)
        End Sub

        Public Function BeginCompleteReportTransaction(ByRef tx As ReportTransaction, ByVal result As TransactionStatusCode, ByVal callback As System.AsyncCallback) As System.IAsyncResult Implements ITransactionPipelineComponent.BeginCompleteReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If Not System.Enum.IsDefined(GetType(TransactionStatusCode), result) Then
                Throw New System.ComponentModel.InvalidEnumArgumentException("result", result, GetType(TransactionStatusCode))
            End If

            If _completeReportCaller Is Nothing Then
                _completeReportCaller = New AsyncCompleteReportTransaction(AddressOf CompleteReportTransaction)
            End If
            Return _completeReportCaller.BeginInvoke(tx, result, callback, Nothing)
        End Function

        Public Function BeginCompleteReportTransaction(ByRef tx As ReportTransaction, ByVal result As TransactionStatusCode) As System.IAsyncResult Implements ITransactionPipelineComponent.BeginCompleteReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If Not System.Enum.IsDefined(GetType(TransactionStatusCode), result) Then
                Throw New System.ComponentModel.InvalidEnumArgumentException("result", result, GetType(TransactionStatusCode))
            End If

            Return BeginCompleteReportTransaction(tx, result, Nothing)
        End Function

        Public Sub EndCompleteReportTransaction(ByRef tx As ReportTransaction, ByVal ar As System.IAsyncResult) Implements ITransactionPipelineComponent.EndCompleteReportTransaction
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If
            If tx Is Nothing Then Throw New System.ArgumentNullException("tx")
            If ar Is Nothing Then Throw New System.ArgumentNullException("ar")
            If _completeReportCaller Is Nothing Then
                Throw New System.InvalidOperationException("Attempeted EndCompleteReportTransaction before BeginCompleteReportTransaction")
            End If

            _completeReportCaller.EndInvoke(tx, ar)
        End Sub

#End Region

#Region "Protected Methods"

        ''' <summary>
        ''' Calculates the amount of time between the last execution time.
        ''' </summary>
        ''' <returns>The amount of time in ticks.</returns>
        Protected Function CalculateExecutionTime() As Long
            ' Every Handle and Complete call goes through here, so the clock is shared by payment
            ' and report calls alike.
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If

            ' Check for starting condition
            If _executionTime = Nothing Then
                ' The first call seeds the clock with the current time, so it returns 0 or nearly
                ' 0.
                _executionTime = Now
            End If
            ' Now is local clock time. A clock or daylight-saving change between calls shifts the
            ' result and can make it negative.
            Dim ts As System.TimeSpan = Now.Subtract(_executionTime)
            ' Now is read again here instead of reusing the value above, so the moment between the
            ' two reads belongs to no interval.
            _executionTime = Now
            Return ts.Ticks
        End Function

        ''' <summary>Updates the event status for the given transaction.</summary>
        ''' <param name="statusId">The status identifier to update.</param>
        ''' <param name="methodName">The method name to use for the log entry.</param>
        ''' <param name="statusMessage">The status message to use.</param>
        ''' <exception cref="System.ObjectDisposedException">If instance has already been disposed.</exception>
        Protected Sub UpdateTransactionStatus(ByVal statusId As String, ByVal methodName As String, _
        ByVal statusMessage As String)
            If _isDisposed Then
                Throw New System.ObjectDisposedException(Me.ToString())
            End If

            ' TransactionStatus is reached through its shared Instance, so all components write
            ' into one store keyed by statusId.
            TransactionStatus.Instance().AddEventEntry(statusId, New EventEntry(String.Format("{0}.{1}", _componentName, methodName), _
                Now, statusMessage))
        End Sub

        ''' <summary>Dispose off all the resources used</summary>
        Protected Overridable Sub Dispose()
            ' This only sets the flag; nothing is released. An override must call MyBase.Dispose,
            ' because the flag is private and every check reads it.
            _isDisposed = True
        End Sub


#End Region

#Region "Protected Properties"
        ''' <summary>
        ''' The derived class name, as configured in the Service Configuration file.
        ''' </summary>
        ''' <exception cref="System.ObjectDisposedException">If instance has already been disposed.</exception>
        Protected Property ComponentName() As String
            Get
                If Me.IsDisposed Then
                    Throw New System.ObjectDisposedException(Me.ToString())
                End If
                Return _componentName
            End Get
            Set(ByVal value As String)
                If Me.IsDisposed Then
                    Throw New System.ObjectDisposedException(Me.ToString())
                End If
                _componentName = value
            End Set
        End Property

        ''' <summary>
        ''' Read-only property that indicates whether or not the instance has
        ''' been disposed.
        ''' </summary>
        ''' <value>True if the Dispose method has already been called for the instance.</value>
        Protected ReadOnly Property IsDisposed() As Boolean
            Get
                Return _isDisposed
            End Get
        End Property
#End Region

#Region "Implementation of ITransactionPipelineComponent"

        ''' <summary>
        ''' Basic Initialize method that does nothing but can be overridden by 
        ''' derived classes to provide component specific logic.
        ''' </summary>
        Public Overridable Sub Initialize() Implements ITransactionPipelineComponent.Initialize

        End Sub

        ''' <summary>
        ''' Provides a means to obtain a ServiceInstance object which 
        ''' could then be used by Logging component etc. inside 
        ''' create their own instances out of the ServiceInstance object.
        ''' </summary>
        ''' <value>A IServerInstance object.</value>
        Public Property ServiceInstance() As IServerInstance Implements ITransactionPipelineComponent.ServiceInstance
            Get
                ' Unlike the other members, this has no disposed check, so the instance can still
                ' be read or replaced after Dispose.
                Return _serverInstance
            End Get
            Set(ByVal value As IServerInstance)
                _serverInstance = value
            End Set
        End Property

        ''' <summary>
        ''' Basic Shutdown method that does nothing but can be overridden by 
        ''' derived classes to provide component specific logic.
        ''' </summary>
        Public Overridable Sub Shutdown() Implements ITransactionPipelineComponent.Shutdown

        End Sub

#End Region

#Region "Methods"
        ''' <summary>
        ''' Receives the ticks from CalculateExecutionTime on every Handle and Complete call, before
        ''' the status entry is written.
        ''' </summary>
        Protected MustOverride Sub UpdatePerfCounter(ByVal ticks As Long)
#End Region
    End Class

End Namespace
