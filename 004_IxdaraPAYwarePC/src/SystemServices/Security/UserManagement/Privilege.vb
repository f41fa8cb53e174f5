' Holds two user-management enums. AuthorizationLevel runs from System at 1 to Client at 3, and
' Privilege is a set of bit flags combined with Or, so ProcessSales Or ProcessVoids gives 384.
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports Ixdara.PAYwarePC.SystemServices.Security.UserManagement

Namespace SystemServices.Security.UserManagement
<Serializable()> _
Public Enum AuthorizationLevel
    System = 1
    Account = 2
    Client = 3
End Enum

<Serializable(), Flags()> _
Public Enum Privilege
    None = 0
    ''' <summary>
    ''' All is only bit 0, value 1, not the union of the other flags, so testing a value that holds
    ''' just All for Configuration gives false.
    ''' </summary>
    All = 2 ^ 0
    Configuration = 2 ^ 1
    ViewManagerReports = 2 ^ 2
    ViewNonManagerReports = 2 ^ 3
    CreateManagerReports = 2 ^ 4
    CreateNonManagerReports = 2 ^ 5
    DeleteReports = 2 ^ 6
    ProcessSales = 2 ^ 7
    ProcessVoids = 2 ^ 8
    ProcessRefunds = 2 ^ 9
    ProcessBalanceOperations = 2 ^ 10
    ProcessCashOut = 2 ^ 11
    ProcessBatchTransactions = 2 ^ 12
    ProcessSystemCommands = 2 ^ 13
    ViewCustomerRecords = 2 ^ 14
    ViewContactRecords = 2 ^ 15
    ViewContractRecords = 2 ^ 16
    ViewPaymentAccountRecords = 2 ^ 17
    CreateCustomerRecords = 2 ^ 18
    CreateContactRecords = 2 ^ 19
    CreateContractRecords = 2 ^ 20
    CreatePaymentAccountRecords = 2 ^ 21
    DeleteCustomerRecords = 2 ^ 22
    DeleteContactRecords = 2 ^ 23
    DeleteContractRecords = 2 ^ 24
    DeletePaymentAccountRecords = 2 ^ 25
    ''' <summary>
    ''' 2 ^ 26 is 67108864; the Integer base type leaves bits 27 to 30 free for new flags.
    ''' </summary>
    SafManagerOverride = 2 ^ 26
End Enum

End Namespace
