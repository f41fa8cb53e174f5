// Stand-in for the payment server (README: stubs): the operations of 004's contract that no caller of
// this product uses. Each throws NotSupportedException, which the client receives as a fault.
using System;
using System.Data;
using Ixdara.PAYwarePC.Connectors;
using Ixdara.PAYwarePC.Server;
using Ixdara.PAYwarePC.Settlement;
using Ixdara.PAYwarePC.SystemServices.Security.UserManagement;
using Report = Ixdara.PAYwarePC.Report;

namespace PaymentServer
{
    public partial class PaymentService
    {
        public IAsyncResult BeginProcessTransaction(PaymentTransaction tx, TransactionPriority priority, AsyncCallback cb, object state) => throw new NotSupportedException();
        public PaymentResponse EndProcessTransaction(IAsyncResult r) => throw new NotSupportedException();
        public string[] GetTransactionStatusIDs(long clientId) => throw new NotSupportedException();
        public IAsyncResult BeginGetTransactionStatusIDs(long clientId, AsyncCallback cb, object state) => throw new NotSupportedException();
        public string[] EndGetTransactionStatusIDs(IAsyncResult r) => throw new NotSupportedException();
        public EventEntry[] GetTransactionStatus(string statusId) => throw new NotSupportedException();
        public IAsyncResult BeginGetTransactionStatus(string statusId, AsyncCallback cb, object state) => throw new NotSupportedException();
        public EventEntry[] EndGetTransactionStatus(IAsyncResult r) => throw new NotSupportedException();
        public EventEntry GetLastTransactionStatus(string statusId) => throw new NotSupportedException();
        public IAsyncResult BeginGetLastTransactionStatus(string statusId, AsyncCallback cb, object state) => throw new NotSupportedException();
        public EventEntry EndGetLastTransactionStatus(IAsyncResult r) => throw new NotSupportedException();
        public IAsyncResult BeginProcessSystemCommand(SystemTransaction systemRequest, AsyncCallback cb, object state) => throw new NotSupportedException();
        public SystemResponse EndProcessSystemCommand(IAsyncResult r) => throw new NotSupportedException();
        public PaymentTransaction[] GetTransactions(DateTime startDate, DateTime cutoff, long clientID, TransactionStatusCode[] filterTransStatus, BatchStatus[] filterBatchStatus, int intPage, string strUserName) => throw new NotSupportedException();
        public IAsyncResult BeginGetTransactions(DateTime startDate, DateTime cutoff, long clientID, TransactionStatusCode[] filterTransStatus, BatchStatus[] filterBatchStatus, int page, string userName, AsyncCallback cb, object state) => throw new NotSupportedException();
        public PaymentTransaction[] EndGetTransactions(IAsyncResult r) => throw new NotSupportedException();
        public IAsyncResult BeginProcessBatch(BatchTransaction batch, AsyncCallback cb, object state) => throw new NotSupportedException();
        public BatchResponse EndProcessBatch(IAsyncResult r) => throw new NotSupportedException();
        public ReportResponse GetReport(ReportTransaction reportRequest) => throw new NotSupportedException();
        public IAsyncResult BeginGetReport(ReportTransaction reportRequest, AsyncCallback cb, object state) => throw new NotSupportedException();
        public ReportResponse EndGetReport(IAsyncResult r) => throw new NotSupportedException();
        public AuthenticationInfo AuthenticateUser(string userName, string password) => throw new NotSupportedException();
        public IAsyncResult BeginAuthenticateUser(string userName, string password, AsyncCallback cb, object state) => throw new NotSupportedException();
        public AuthenticationInfo EndAuthenticateUser(IAsyncResult r) => throw new NotSupportedException();
        public PasswordResetResult ResetPassword(string userName, string oldPassword, string newPassword) => throw new NotSupportedException();
        public IAsyncResult BeginResetPassword(string userName, string oldPassword, string newPassword, AsyncCallback cb, object state) => throw new NotSupportedException();
        public PasswordResetResult EndResetPassword(IAsyncResult r) => throw new NotSupportedException();
        public PasswordResetResult ResetPasswordByReminder(string userName, string reminderAnswer, string newPassword) => throw new NotSupportedException();
        public IAsyncResult BeginResetPasswordByReminder(string userName, string reminderAnswer, string newPassword, AsyncCallback cb, object state) => throw new NotSupportedException();
        public PasswordResetResult EndResetPasswordByReminder(IAsyncResult r) => throw new NotSupportedException();
        public string GetPasswordReminder(string userName) => throw new NotSupportedException();
        public IAsyncResult BeginGetPasswordReminder(string userName, AsyncCallback cb, object state) => throw new NotSupportedException();
        public string EndGetPasswordReminder(IAsyncResult r) => throw new NotSupportedException();
        public bool CheckPasswordReminder(string userName, string reminderAnswer) => throw new NotSupportedException();
        public IAsyncResult BeginCheckPasswordReminder(string userName, string reminderAnswer, AsyncCallback cb, object state) => throw new NotSupportedException();
        public bool EndCheckPasswordReminder(IAsyncResult r) => throw new NotSupportedException();
        public PasswordPolicy GetPasswordPolicy() => throw new NotSupportedException();
        public IAsyncResult BeginGetPasswordPolicy(AsyncCallback cb, object state) => throw new NotSupportedException();
        public PasswordPolicy EndGetPasswordPolicy(IAsyncResult r) => throw new NotSupportedException();
        public AccountInfo GetAccountInfo(long accountId) => throw new NotSupportedException();
        public IAsyncResult BeginGetAccountInfo(long accountId, AsyncCallback cb, object state) => throw new NotSupportedException();
        public AccountInfo EndGetAccountInfo(IAsyncResult r) => throw new NotSupportedException();
        public string GetProcesorID(long _account) => throw new NotSupportedException();
        public IAsyncResult BeginGetProcesorID(long _account, AsyncCallback cb, object state) => throw new NotSupportedException();
        public string EndGetProcesorID(IAsyncResult r) => throw new NotSupportedException();
        public AccountInfo[] GetAllAccountInfo() => throw new NotSupportedException();
        public IAsyncResult BeginGetAllAccountInfo(AsyncCallback cb, object state) => throw new NotSupportedException();
        public AccountInfo[] EndGetAllAccountInfo(IAsyncResult r) => throw new NotSupportedException();
        public void CreateAuditEntry(string userName, DateTime dateAndTime, string operation, string result) => throw new NotSupportedException();
        public IAsyncResult BeginCreateAuditEntry(string userName, DateTime dateAndTime, string operation, string result, AsyncCallback cb, object state) => throw new NotSupportedException();
        public void EndCreateAuditEntry(IAsyncResult r) => throw new NotSupportedException();
        public AutoSettleParams GetAutoSettleParams(string userId, string password, long clientId, PaymentType paymentType) => throw new NotSupportedException();
        public AutoSettleParamsResult SetAutoSettleParams(AutoSettleParams autoSettleParams) => throw new NotSupportedException();
        public Report.ReportRequestResult EmailReport(string userId, string password, long clientId, int reportId, string reportName, Report.ReportParameter[] @params, Report.FileType fileType, string subject, string recipients, string ccRecipients, string bccRecipients) => throw new NotSupportedException();
        public Report.ReportRequestResult PrintReport(string userId, string password, long clientId, int reportId, Report.ReportParameter[] @params, string printer) => throw new NotSupportedException();
        public Report.Report GetClientReport(string userId, string password, long clientId, int reportId, Report.ReportParameter[] @params, ref Report.ReportRequestResult reportRequestResult) => throw new NotSupportedException();
        public DataSet GetReportData(string userId, string password, long clientId, int reportId, Report.ReportParameter[] @params, ref Report.ReportRequestResult reportRequestResult) => throw new NotSupportedException();
        public string[] GetAvailablePrinters() => throw new NotSupportedException();
        public Report.ReportRequestResult StoreReport(string userId, string password, long clientId, int reportId, Report.ReportParameter[] @params) => throw new NotSupportedException();
        public Report.ReportItem CreateReport(string userId, string password, long clientId, int reportId, string reportName, string reportDesc, Report.ReportParameter[] @params, ref Report.ReportRequestResult reportRequestResult) => throw new NotSupportedException();
        public Report.ReportRequestResult DeleteReport(string userId, string password, long clientId, int reportId) => throw new NotSupportedException();
        public Report.ReportItem[] GetAvailableReports(ref Report.ReportRequestResult reportRequestResult) => throw new NotSupportedException();
        public Report.DataSource[] GetAvailableDataSources() => throw new NotSupportedException();
        public Report.DataSource GetReportDataSource() => throw new NotSupportedException();
        public long GetQueueLength() => throw new NotSupportedException();
        public string EncryptData(string data) => throw new NotSupportedException();
        public string DecryptData(string userName, string password, string data, CallerType callerType) => throw new NotSupportedException();
        public void SendEmail(string from, string toRecipients, string subject, string body, string ccRecipients, string bccRecipients) => throw new NotSupportedException();
        public void DeactivateUser(string userName) => throw new NotSupportedException();
        public void ReactivateUser(string userName) => throw new NotSupportedException();
        public string GetConnectionString() => throw new NotSupportedException();
        public string GetIntegrationManagementSection() => throw new NotSupportedException();
        public void AddLicense(string serialNumber, ref string version, ref string outSecurityCode, ref string sessionID, string securityCode, string inVersion, string inSystemCode, string inSessionID) => throw new NotSupportedException();
    }
}
