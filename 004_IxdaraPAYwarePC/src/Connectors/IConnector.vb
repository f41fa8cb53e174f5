Imports Ixdara.PAYwarePC.Server


Namespace Connectors
    ''' <summary>
    ''' Actions passed to UpdateBatchStatus; UNKNOWN is zero, so an unset value reads as UNKNOWN.
    ''' </summary>
    Public Enum ManageType
        UNKNOWN
        SUSPEND
        RESTORE
        CLEAR
        MARK_SETTLED
    End Enum


    Public Interface IConnector
        ''' <summary>
        ''' The two status filter arrays are optional and default to Nothing.
        ''' </summary>
        Function GetTransactions(ByVal startDate As Date, ByVal cutoff As Date, ByVal clientID As Long, Optional ByVal filterTransStatus() As TransactionStatusCode = Nothing, Optional ByVal filterBatchStatus() As BatchStatus = Nothing) As PaymentTransaction()
        Function Settle(ByVal batchRequest As BatchTransaction) As BatchResponse
        Function RunSysCommand(ByVal systemRequest As SystemTransaction) As SystemResponse
        Function ExportBatch(ByVal filePath As String, ByVal batchRequest As BatchTransaction) As Boolean
        ''' <summary>
        ''' Only clientID and manageType are required; target defaults to OPEN_BATCH, the string
        ''' troutD to "0" and declineRestore to False.
        ''' </summary>
        Function UpdateBatchStatus(ByVal clientID As Long, ByVal manageType As ManageType, Optional ByVal target As BatchStatus = BatchStatus.OPEN_BATCH, Optional ByVal troutD As String = "0", Optional ByVal declineRestore As Boolean = False) As Boolean
        Function UpdateBatchNumber(ByVal clientID As Long, ByVal processor As String, ByVal batchNumber As String) As Boolean
        Function GetTransactionDetail(ByVal internalSequenceNumber As Long) As PaymentTransaction
        Function GetAccountInfo(ByVal accountId As Integer) As IAccountInfo
        ''' <summary>
        ''' Overload that adds an untyped ds argument after the account id.
        ''' </summary>
        Function GetAccountInfo(ByVal accountId As Integer, ByVal ds As Object) As IAccountInfo
        ''' <summary>
        ''' tx is passed ByRef and a ReportTransaction is also returned, so callers may see the
        ''' result through either one.
        ''' </summary>
        Function HandleReportTransaction(ByRef tx As ReportTransaction) As ReportTransaction
        Function HandleSystemTransaction(ByRef tx As SystemTransaction) As SystemResponse

    End Interface
End Namespace
