' Declares the contracts that tie server-side components to the running server. IServerInstance
' exposes shared state: the queue length, accounts and client list, the managers for callbacks,
' offline handling, settlement and reports, and lookups keyed by client id.
' IServiceHostedComponent and ITransactionPipelineComponent each hold an IServerInstance through a
' settable ServiceInstance property, along with Initialize and Shutdown. The pipeline interface
' also handles and completes payment and report transactions. Each of these comes as a blocking
' call and as a Begin/End pair, where each End call receives the IAsyncResult its Begin returned.
Imports Ixdara.PAYwarePC.DataManagement
Imports Ixdara.PAYwarePC.Connectors
Imports Ixdara.PAYwarePC.StoreAndForward
Imports Ixdara.PAYwarePC.Authorization
Imports Ixdara.PAYwarePC.Settlement
Imports Ixdara.PAYwarePC.Report
Imports Ixdara.PAYwarePC.Validators
Imports Ixdara.PAYwarePC.SystemServices.Security.UserManagement
Imports System.Data.OleDb
Imports Ixdara.PAYwarePC.Server.Configuration
Imports Ixdara.PAYwarePC.Scheduler
Imports System.ServiceModel
Imports Ixdara.PAYwarePC.Settings
Imports Ixdara.PAYwarePC.SystemServices.Security

Namespace Server
''' <summary>
''' Exposes general methods to all pipeline components
''' </summary>
Public Interface IServerInstance
    ReadOnly Property QueueLength() As Long
    ReadOnly Property Accounts() As ReadOnlyAccountInfoDictionary
    ''' <summary>
    ''' Client ids are strings here and in the lookup functions below, while
    ''' IsSAFManagerOverrideValid takes a Long.
    ''' </summary>
    ReadOnly Property Clients() As String()

    ''' <summary>
    ''' Typed as the WCF service contract, so components can reach the same operations that remote
    ''' clients are offered.
    ''' </summary>
    ReadOnly Property TransactionProcessor() As IPAYwarePCServiceEndpoint
    ReadOnly Property CallbackManager() As Ixdara.PAYwarePC.CallbackManager.ICallbackManager
    ReadOnly Property OfflineManager() As Ixdara.PAYwarePC.OfflineManager.IOfflineManager
    ReadOnly Property SettlementManager() As Ixdara.PAYwarePC.Settlement.ISettlementManager
    ReadOnly Property ReportManager() As Ixdara.PAYwarePC.Report.IReportManager
    Function GetAccountIdFromClientId(ByVal clientId As String) As String
    Function GetConnector(ByVal clientId As String) As IConnector
    Function GetProcessorVoiceAuthNumber(ByVal clientId As String) As String
    Function IsSAFManagerOverrideValid(ByVal clientId As Long, ByVal userName As String, ByVal password As String) As Boolean
End Interface

''' <summary>
''' Service Hosted and Transaction Pipeline Components
''' must implement this interface.
''' </summary>
Public Interface IServiceHostedComponent
    ''' <summary>
    ''' Settable, so the component's creator can attach the server instance after construction.
    ''' </summary>
    Property ServiceInstance() As IServerInstance
    Sub Initialize()
    Sub Shutdown()
End Interface

''' <summary>
''' Exposes the Transaction Pipeline Event Model
''' </summary>
Public Interface ITransactionPipelineComponent
    ''' <summary>
    ''' Repeats IServiceHostedComponent's members instead of inheriting them, so a class
    ''' implementing both maps each member to both interfaces through its Implements clauses.
    ''' </summary>
    Property ServiceInstance() As IServerInstance
    Sub Initialize()
    Sub Shutdown()

    '--------------------------------------------------------
    ' Proccess Payment transactions
    '--------------------------------------------------------
    Function HandleTransaction(ByRef tx As PaymentTransaction) As PaymentTransaction
    ''' <summary>
    ''' Every tx parameter here is ByRef, so an implementation may replace the caller's transaction
    ''' object, not only change its fields.
    ''' </summary>
    Sub CompleteTransaction(ByRef tx As PaymentTransaction, ByVal result As TransactionStatusCode)
    Function BeginHandleTransaction(ByRef tx As PaymentTransaction, ByVal callback As AsyncCallback) As IAsyncResult
    ''' <summary>
    ''' Overload without a callback; completion is then observed only through the returned
    ''' IAsyncResult.
    ''' </summary>
    Function BeginHandleTransaction(ByRef tx As PaymentTransaction) As IAsyncResult
    Sub EndHandleTransaction(ByRef tx As PaymentTransaction, ByVal ar As IAsyncResult)
    Function BeginCompleteTransaction(ByRef tx As PaymentTransaction, ByVal result As TransactionStatusCode, ByVal callback As AsyncCallback) As IAsyncResult
    Function BeginCompleteTransaction(ByRef tx As PaymentTransaction, ByVal result As TransactionStatusCode) As IAsyncResult
    Sub EndCompleteTransaction(ByRef tx As PaymentTransaction, ByVal ar As IAsyncResult)

    '--------------------------------------------------------
    ' Process Report Transactions
    '--------------------------------------------------------
    Function HandleReportTransaction(ByRef tx As ReportTransaction) As ReportTransaction
    ''' <summary>
    ''' Mirrors the payment members above for ReportTransaction, the same type the endpoint's
    ''' GetReport takes.
    ''' </summary>
    Sub CompleteReportTransaction(ByRef tx As ReportTransaction, ByVal result As TransactionStatusCode)
    Function BeginHandleReportTransaction(ByRef tx As ReportTransaction, ByVal callback As AsyncCallback) As IAsyncResult
    Function BeginHandleReportTransaction(ByRef tx As ReportTransaction) As IAsyncResult
    Sub EndHandleReportTransaction(ByRef tx As ReportTransaction, ByVal ar As IAsyncResult)
    Function BeginCompleteReportTransaction(ByRef tx As ReportTransaction, ByVal result As TransactionStatusCode, ByVal callback As AsyncCallback) As IAsyncResult
    Function BeginCompleteReportTransaction(ByRef tx As ReportTransaction, ByVal result As TransactionStatusCode) As IAsyncResult
    Sub EndCompleteReportTransaction(ByRef tx As ReportTransaction, ByVal ar As IAsyncResult)
End Interface

End Namespace
