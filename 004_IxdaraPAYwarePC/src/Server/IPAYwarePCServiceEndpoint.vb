' Defines the WCF service contract that clients call for these tasks: submitting payments,
' batches, system commands and report requests; querying transaction status; and managing users,
' accounts, audit entries, settlement parameters, reports, encryption and licenses. Payment,
' status, system, batch, report-transaction, user, account and audit operations each appear twice.
' One form is a blocking method, and the other is an AsyncPattern Begin/End pair that WCF maps to
' the same operation name, with the End method left unattributed as the pattern requires.
' Settlement, report-management, diagnostics, utility and license operations exist only in
' blocking form. Renaming a method or parameter changes the wire contract that existing proxies
' were built against.
Imports System.ServiceModel
Imports Ixdara.PAYwarePC.Report
Imports System.Data
Imports Ixdara.PAYwarePC.SystemServices.Security.UserManagement
Imports Ixdara.PAYwarePC.Server.Configuration
Imports Ixdara.PAYwarePC.SystemServices
Imports Ixdara.PAYwarePC.Settlement
Imports Ixdara.PAYwarePC.Connectors

Namespace Server
<ServiceContract()> _
Public Interface IPAYwarePCServiceEndpoint

    ''' <summary>
    ''' Used by clients to submit a new payment transaction to the system for processing
    ''' </summary>
    <OperationContract()> _
    Function ProcessTransaction(ByVal tx As PaymentTransaction, _
                                ByVal priority As TransactionPriority) As PaymentResponse
    ''' <summary>
    ''' Begin adds a callback and caller state; the matching End takes the IAsyncResult from Begin
    ''' and returns what the blocking form returns.
    ''' </summary>
    <OperationContract(AsyncPattern:=True)> _
    Function BeginProcessTransaction(ByVal tx As PaymentTransaction, ByVal priority As TransactionPriority, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndProcessTransaction(ByVal r As IAsyncResult) As PaymentResponse

    ''' <summary>
    ''' The returned strings have the same type as the statusId that the next two queries take.
    ''' </summary>
    <OperationContract()> _
    Function GetTransactionStatusIDs(ByVal clientId As Long) As String()
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetTransactionStatusIDs(ByVal clientId As Long, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetTransactionStatusIDs(ByVal r As IAsyncResult) As String()

    ''' <summary>
    ''' Returns every EventEntry for a status id, whereas GetLastTransactionStatus returns a single
    ''' entry.
    ''' </summary>
    <OperationContract()> _
    Function GetTransactionStatus(ByVal statusId As String) As EventEntry()
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetTransactionStatus(ByVal statusId As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetTransactionStatus(ByVal r As IAsyncResult) As EventEntry()

    <OperationContract()> _
    Function GetLastTransactionStatus(ByVal statusId As String) As EventEntry
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetLastTransactionStatus(ByVal statusId As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetLastTransactionStatus(ByVal r As IAsyncResult) As EventEntry

    <OperationContract()> _
    Function ProcessSystemCommand(ByVal systemRequest As SystemTransaction) As SystemResponse
    <OperationContract(AsyncPattern:=True)> _
    Function BeginProcessSystemCommand(ByVal systemRequest As SystemTransaction, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndProcessSystemCommand(ByVal r As IAsyncResult) As SystemResponse

    ''' <summary>
    ''' The filter arrays let a caller pass several transaction and batch status codes in one call;
    ''' the Begin form names the last two parameters page and userName instead of intPage and
    ''' strUserName.
    ''' </summary>
    <OperationContract()> _
    Function GetTransactions(ByVal startDate As DateTime, ByVal cutoff As DateTime, ByVal clientID As Long, ByVal filterTransStatus() As TransactionStatusCode, ByVal filterBatchStatus() As Ixdara.PAYwarePC.Connectors.BatchStatus, ByVal intPage As Integer, ByVal strUserName As String) As PaymentTransaction()

    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetTransactions(ByVal startDate As DateTime, ByVal cutoff As DateTime, ByVal clientID As Long, ByVal filterTransStatus() As TransactionStatusCode, ByVal filterBatchStatus() As Ixdara.PAYwarePC.Connectors.BatchStatus, ByVal page As Integer, ByVal userName As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetTransactions(ByVal r As IAsyncResult) As PaymentTransaction()

    <OperationContract()> _
    Function ProcessBatch(ByVal batch As BatchTransaction) As BatchResponse
    <OperationContract(AsyncPattern:=True)> _
    Function BeginProcessBatch(ByVal batch As BatchTransaction, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndProcessBatch(ByVal r As IAsyncResult) As BatchResponse

    ''' <summary>
    ''' Takes the same ReportTransaction type that pipeline components receive in
    ''' HandleReportTransaction.
    ''' </summary>
    <OperationContract()> _
    Function GetReport(ByVal reportRequest As ReportTransaction) As ReportResponse
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetReport(ByVal reportRequest As ReportTransaction, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetReport(ByVal r As IAsyncResult) As ReportResponse

#Region " User Management "
    ''' <summary>
    ''' Credentials travel as plain String parameters, so how they are protected in transit depends
    ''' on the binding's transport or message security settings.
    ''' </summary>
    <OperationContract()> _
    Function AuthenticateUser(ByVal userName As String, ByVal password As String) As AuthenticationInfo
    <OperationContract(AsyncPattern:=True)> _
    Function BeginAuthenticateUser(ByVal userName As String, ByVal password As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndAuthenticateUser(ByVal r As IAsyncResult) As AuthenticationInfo

    ''' <summary>
    ''' Needs the current password; ResetPasswordByReminder below accepts the reminder answer in its
    ''' place.
    ''' </summary>
    <OperationContract()> _
    Function ResetPassword(ByVal userName As String, ByVal oldPassword As String, ByVal newPassword As String) As PasswordResetResult
    <OperationContract(AsyncPattern:=True)> _
    Function BeginResetPassword(ByVal userName As String, ByVal oldPassword As String, ByVal newPassword As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndResetPassword(ByVal r As IAsyncResult) As PasswordResetResult

    <OperationContract()> _
    Function ResetPasswordByReminder(ByVal userName As String, ByVal reminderAnswer As String, ByVal newPassword As String) As PasswordResetResult
    <OperationContract(AsyncPattern:=True)> _
    Function BeginResetPasswordByReminder(ByVal userName As String, ByVal reminderAnswer As String, ByVal newPassword As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndResetPasswordByReminder(ByVal r As IAsyncResult) As PasswordResetResult

    <OperationContract()> _
    Function GetPasswordReminder(ByVal userName As String) As String
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetPasswordReminder(ByVal userName As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetPasswordReminder(ByVal r As IAsyncResult) As String

    ''' <summary>
    ''' Answers with a Boolean only, unlike ResetPasswordByReminder, which also takes a new
    ''' password.
    ''' </summary>
    <OperationContract()> _
    Function CheckPasswordReminder(ByVal userName As String, ByVal reminderAnswer As String) As Boolean
    <OperationContract(AsyncPattern:=True)> _
    Function BeginCheckPasswordReminder(ByVal userName As String, ByVal reminderAnswer As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndCheckPasswordReminder(ByVal r As IAsyncResult) As Boolean

    <OperationContract()> _
    Function GetPasswordPolicy() As PasswordPolicy
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetPasswordPolicy(ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetPasswordPolicy(ByVal r As IAsyncResult) As PasswordPolicy

#End Region

#Region " Account And Client Management "
    ''' <summary>
    ''' Account ids are Long here, whereas IServerInstance.GetAccountIdFromClientId returns a
    ''' String.
    ''' </summary>
    <OperationContract()> _
    Function GetAccountInfo(ByVal accountId As Long) As AccountInfo
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetAccountInfo(ByVal accountId As Long, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetAccountInfo(ByVal r As IAsyncResult) As AccountInfo

    ''' <summary>
    ''' The operation name comes from this spelling, so correcting it changes the contract that
    ''' clients see.
    ''' </summary>
    <OperationContract()> _
    Function GetProcesorID(ByVal _account As Long) As String
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetProcesorID(ByVal _account As Long, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetProcesorID(ByVal r As IAsyncResult) As String

    <OperationContract()> _
    Function GetAllAccountInfo() As AccountInfo()
    <OperationContract(AsyncPattern:=True)> _
    Function BeginGetAllAccountInfo(ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Function EndGetAllAccountInfo(ByVal r As IAsyncResult) As AccountInfo()
#End Region

#Region "Audit"

    ''' <summary>
    ''' Declared as a Sub without IsOneWay, so the blocking call still waits for an empty reply.
    ''' </summary>
    <OperationContract()> _
    Sub CreateAuditEntry(ByVal userName As String, ByVal dateAndTime As DateTime, ByVal operation As String, ByVal result As String)
    <OperationContract(AsyncPattern:=True)> _
    Function BeginCreateAuditEntry(ByVal userName As String, ByVal dateAndTime As DateTime, ByVal operation As String, ByVal result As String, ByVal cb As AsyncCallback, ByVal state As Object) As IAsyncResult
    Sub EndCreateAuditEntry(ByVal r As IAsyncResult)

#End Region

#Region " Settlement "
    ''' <summary>
    ''' Adds a user id and password, which ISettlementManager.GetAutoSettleParams does not take (it
    ''' takes only clientId and paymentType). PaymentType is a flag enum, so a combined value such
    ''' as CREDIT Or DEBIT, which is 3, can be passed.
    ''' </summary>
    <OperationContract()> _
    Function GetAutoSettleParams(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal paymentType As PaymentType) As Settlement.AutoSettleParams

    ''' <summary>
    ''' Returns an AutoSettleParamsResult, while the manager's SetAutoSettleParams is a Sub.
    ''' </summary>
    <OperationContract()> _
    Function SetAutoSettleParams(ByVal autoSettleParams As Settlement.AutoSettleParams) As Settlement.AutoSettleParamsResult
#End Region

#Region " Reports "

    ''' <summary>
    ''' Recipients, cc recipients and bcc recipients are each passed as a single string.
    ''' </summary>
    <OperationContract()> _
    Function EmailReport(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer, ByVal reportName As String, _
                   ByVal params() As Report.ReportParameter, ByVal fileType As Report.FileType, ByVal subject As String, ByVal recipients As String, ByVal ccRecipients As String, ByVal bccRecipients As String) As ReportRequestResult

    <OperationContract()> _
    Function PrintReport(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer, _
                   ByVal params() As Report.ReportParameter, ByVal printer As String) As ReportRequestResult

    ''' <summary>
    ''' The ByRef reportRequestResult becomes an in/out message part, so the service's result comes
    ''' back alongside the returned report. The same holds for GetReportData, CreateReport and
    ''' GetAvailableReports.
    ''' </summary>
    <OperationContract()> _
    Function GetClientReport(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer, _
                      ByVal params() As Ixdara.PAYwarePC.Report.ReportParameter, ByRef reportRequestResult As ReportRequestResult) As Report.Report

    <OperationContract()> _
    Function GetReportData(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer, _
                     ByVal params() As Report.ReportParameter, ByRef reportRequestResult As ReportRequestResult) As DataSet

    <OperationContract()> _
    Function GetAvailablePrinters() As String()

    <OperationContract()> _
    Function StoreReport(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer, _
                   ByVal params() As Report.ReportParameter) As ReportRequestResult

    <OperationContract()> _
    Function CreateReport(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer, _
                   ByVal reportName As String, ByVal reportDesc As String, ByVal params() As Ixdara.PAYwarePC.Report.ReportParameter, _
                   ByRef reportRequestResult As ReportRequestResult) As Report.ReportItem

    <OperationContract()> _
    Function DeleteReport(ByVal userId As String, ByVal password As String, ByVal clientId As Long, ByVal reportId As Integer) As ReportRequestResult

    ''' <summary>
    ''' Its only parameter is the ByRef result, which is sent in and returned together with the
    ''' report list.
    ''' </summary>
    <OperationContract()> _
    Function GetAvailableReports(ByRef reportRequestResult As ReportRequestResult) As Report.ReportItem()

    <OperationContract()> _
    Function GetAvailableDataSources() As Report.DataSource()

    <OperationContract()> _
    Function GetReportDataSource() As Report.DataSource

#End Region

#Region " Diagnostics "

    ''' <summary>
    ''' Returns a Long, like IServerInstance.QueueLength, which components read directly.
    ''' </summary>
    <OperationContract()> _
    Function GetQueueLength() As Long

#End Region

#Region " Utility Methods "

    ''' <summary>
    ''' Takes only the data, while DecryptData also requires a user name and password.
    ''' </summary>
    <OperationContract()> _
    Function EncryptData(ByVal data As String) As String

    ''' <summary>
    ''' The Optional default applies only to in-process callers; WCF metadata carries no default
    ''' values, so proxies generated from it must pass callerType.
    ''' </summary>
    <OperationContract()> _
    Function DecryptData(ByVal userName As String, ByVal password As String, ByVal data As String, Optional ByVal callerType As CallerType = CallerType.OTHER) As String

    <OperationContract()> _
    Sub SendEmail(ByVal from As String, ByVal toRecipients As String, ByVal subject As String, ByVal body As String, ByVal ccRecipients As String, ByVal bccRecipients As String)

    <OperationContract()> _
    Sub DeactivateUser(ByVal userName As String)

    <OperationContract()> _
    Sub ReactivateUser(ByVal userName As String)

    <OperationContract()> _
    Function GetConnectionString() As String

    <OperationContract()> _
    Function GetIntegrationManagementSection() As String

#End Region

#Region " License Management "

    ''' <summary>
    ''' The version, outSecurityCode and sessionID parameters are ByRef and come back to the caller
    ''' in the reply. The four Optional inputs, like callerType above, have defaults only for
    ''' in-process callers.
    ''' </summary>
    <OperationContract()> _
    Sub AddLicense(ByVal serialNumber As String, ByRef version As String, ByRef outSecurityCode As String, ByRef sessionID As String, _
                   Optional ByVal securityCode As String = "", Optional ByVal inVersion As String = "", Optional ByVal inSystemCode As String = "", _
                   Optional ByVal inSessionID As String = "")

#End Region

End Interface
End Namespace
