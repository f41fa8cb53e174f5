' Looks up which user privilege a command needs, given the command's function type and the command
' itself. Each of the four GetRequiredPrivilege overloads turns its pair into a text key such as
' "PAYMENT.SALE" and hands it to GetPrivilege. GetPrivilege fills the shared table on first use
' and answers Privilege.None for any key that is not in it. The table lives in one Shared field,
' built once by BuildDictionary and read by all later calls. Keys are matched exactly, so the text
' the enums produce must match the table's spelling and case.
Imports System.Collections.Generic

Imports Ixdara.PAYwarePC.Server

Namespace SystemServices.Security.UserManagement

    Public Class TransactionPrivilegeMap
        ''' <summary>
        ''' Nothing until the first lookup; after that it holds the complete table for the life of
        ''' the process.
        ''' </summary>
        Private Shared _privs As Dictionary(Of String, Privilege)

        ''' <summary>
        ''' Enum ToString yields the member name, so FunctionType PAYMENT with command SALE gives
        ''' the key PAYMENT.SALE, which maps to ProcessSales. A value with no named member turns
        ''' into digits and so falls through to Privilege.None.
        ''' </summary>
        Public Shared Function GetRequiredPrivilege(ByVal functionType As FunctionType, ByVal command As TransactionCommand) As Privilege
            Dim key As String = String.Format("{0}.{1}", functionType.ToString(), command.ToString())
            Return GetPrivilege(key)
        End Function

        ''' <summary>
        ''' Uses the same key scheme as the other overloads; it is separate only so this command
        ''' enum is accepted, so BATCH with SETTLE gives BATCH.SETTLE.
        ''' </summary>
        Public Shared Function GetRequiredPrivilege(ByVal functionType As FunctionType, ByVal command As BatchCommand) As Privilege
            Dim key As String = String.Format("{0}.{1}", functionType.ToString(), command.ToString())
            Return GetPrivilege(key)
        End Function

        Public Shared Function GetRequiredPrivilege(ByVal functionType As FunctionType, ByVal command As ReportCommand) As Privilege
            Dim key As String = String.Format("{0}.{1}", functionType.ToString(), command.ToString())
            Return GetPrivilege(key)
        End Function

        Public Shared Function GetRequiredPrivilege(ByVal functionType As FunctionType, ByVal command As SystemCommand) As Privilege
            Dim key As String = String.Format("{0}.{1}", functionType.ToString(), command.ToString())
            Return GetPrivilege(key)
        End Function

        ''' <summary>
        ''' Builds the table on the first call. TryGetValue keeps an unlisted key from throwing and
        ''' maps it to Privilege.None instead.
        ''' </summary>
        Private Shared Function GetPrivilege(ByVal key As String) As Privilege
            If _privs Is Nothing Then
                BuildDictionary()
            End If

            Dim result As Privilege
            If _privs.TryGetValue(key, result) Then
                Return result
            Else
                Return Privilege.None
            End If
        End Function

        ''' <summary>
        ''' Fills a local dictionary and assigns it to _privs only at the end, so _privs never
        ''' points at a half-filled table. Adding the same key twice would make Dictionary.Add throw
        ''' ArgumentException, so each key must appear once.
        ''' </summary>
        Private Shared Sub BuildDictionary()
            Dim privs As New Dictionary(Of String, Privilege)
            With privs
                ' Most payment commands need ProcessSales. Reversal, credit and return need
                ' ProcessRefunds, the void variants need ProcessVoids, and DEACTIVATE and
                ' GIFT_CLOSE need ProcessCashOut.
                .Add("PAYMENT.SALE", Privilege.ProcessSales)
                .Add("PAYMENT.PRE_AUTH", Privilege.ProcessSales)
                .Add("PAYMENT.COMPLETION", Privilege.ProcessSales)
                .Add("PAYMENT.POST_AUTH", Privilege.ProcessSales)
                .Add("PAYMENT.VOICE_AUTH", Privilege.ProcessSales)
                .Add("PAYMENT.ADD_TIP", Privilege.ProcessSales)
                .Add("PAYMENT.RESET_TIP", Privilege.ProcessSales)
                .Add("PAYMENT.COMMERCIAL", Privilege.ProcessSales)
                .Add("PAYMENT.VERIFY", Privilege.ProcessSales)
                .Add("PAYMENT.INQUIRY", Privilege.ProcessSales)
                .Add("PAYMENT.STATUS", Privilege.ProcessSales)
                .Add("PAYMENT.REVERSAL", Privilege.ProcessRefunds)
                .Add("PAYMENT.BALANCE", Privilege.ProcessSales)
                .Add("PAYMENT.CREDIT", Privilege.ProcessRefunds)
                .Add("PAYMENT.VOID", Privilege.ProcessVoids)
                .Add("PAYMENT.RETURN", Privilege.ProcessRefunds)
                .Add("PAYMENT.INCREMENTAL", Privilege.ProcessSales)
                .Add("PAYMENT.REGISTER", Privilege.ProcessSales)
                .Add("PAYMENT.ADD_VALUE", Privilege.ProcessSales)
                .Add("PAYMENT.ACTIVATE", Privilege.ProcessSales)
                .Add("PAYMENT.DEACTIVATE", Privilege.ProcessCashOut)
                .Add("PAYMENT.REACTIVATE", Privilege.ProcessSales)
                .Add("PAYMENT.POINTS", Privilege.ProcessSales)
                .Add("PAYMENT.POINTS_REDEEM", Privilege.ProcessSales)
                .Add("PAYMENT.POINTS_CANCEL", Privilege.ProcessSales)
                .Add("PAYMENT.GIFT_CLOSE", Privilege.ProcessCashOut)
                .Add("PAYMENT.BLOCK_ACTIVATE", Privilege.ProcessSales)
                .Add("PAYMENT.AUTHORIZE", Privilege.ProcessSales)
                .Add("PAYMENT.REPRINT", Privilege.ProcessSales)
                .Add("PAYMENT.SAF_COMPLETION", Privilege.ProcessSales)
                .Add("PAYMENT.SIGNATURE", Privilege.ProcessSales)
                .Add("PAYMENT.FORCE", Privilege.ProcessSales)
                .Add("PAYMENT.ADD_LEVEL3_VS", Privilege.ProcessSales)
                .Add("PAYMENT.ADD_LEVEL3_MC", Privilege.ProcessSales)
                .Add("PAYMENT.ADD_LEVEL3_LINE_VS", Privilege.ProcessSales)
                .Add("PAYMENT.ADD_LEVEL3_LINE_MC", Privilege.ProcessSales)
                .Add("PAYMENT.DELETE_LEVEL3_HEADER", Privilege.ProcessSales)
                .Add("PAYMENT.DELETE_LEVEL3_LINES", Privilege.ProcessSales)
                .Add("PAYMENT.SALE_CB", Privilege.ProcessSales)
                .Add("PAYMENT.SALE_FS", Privilege.ProcessSales)
                .Add("PAYMENT.VOID_CB", Privilege.ProcessVoids)
                .Add("PAYMENT.VOID_FS", Privilege.ProcessVoids)
                .Add("PAYMENT.CASH_OUT", Privilege.ProcessSales)
                .Add("PAYMENT.VERIFY_DL", Privilege.ProcessSales)
                .Add("PAYMENT.VERIFY_PAYROLL", Privilege.ProcessSales)
                ' All batch commands share the ProcessBatchTransactions privilege.
                .Add("BATCH.SETTLE", Privilege.ProcessBatchTransactions)
                .Add("BATCH.INQUIRY", Privilege.ProcessBatchTransactions)
                .Add("BATCH.MANAGE", Privilege.ProcessBatchTransactions)
                .Add("BATCH.QUEUE", Privilege.ProcessBatchTransactions)
                .Add("BATCH.LOCAL_SETTLE", Privilege.ProcessBatchTransactions)
                .Add("BATCH.AUTO_SETTLE", Privilege.ProcessBatchTransactions)
                ' Reports split between ViewNonManagerReports and ViewManagerReports; the
                ' pre-settlement, post-settlement, thread, user configuration, audit and decrypt
                ' reports need the manager privilege.
                .Add("REPORT.SUMMARY", Privilege.ViewNonManagerReports)
                .Add("REPORT.DETAIL", Privilege.ViewNonManagerReports)
                .Add("REPORT.PRESETTLE", Privilege.ViewManagerReports)
                .Add("REPORT.POSTSETTLE", Privilege.ViewManagerReports)
                .Add("REPORT.TRANSEARCH", Privilege.ViewNonManagerReports)
                .Add("REPORT.HISTORY", Privilege.ViewNonManagerReports)
                .Add("REPORT.CUSTOMER", Privilege.ViewNonManagerReports)
                .Add("REPORT.CUSTOMERTRAN", Privilege.ViewNonManagerReports)
                .Add("REPORT.CUSTOMREPORT", Privilege.ViewNonManagerReports)
                .Add("REPORT.THREAD", Privilege.ViewManagerReports)
                .Add("REPORT.USERCONFIG", Privilege.ViewManagerReports)
                .Add("REPORT.AUDIT", Privilege.ViewManagerReports)
                .Add("REPORT.DECRYPT", Privilege.ViewManagerReports)
                ' Every system command needs ProcessSystemCommands. SYSTEM.DEACTIVATE and
                ' PAYMENT.DEACTIVATE stay distinct keys with different privileges because the
                ' function type prefixes each key.
                .Add("SYSTEM.SHUTDOWN", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.STOP", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.SYS_INFO", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.BLOCK", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.UNBLOCK", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.ADD_USER", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.CHANGE_PW", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.DEACTIVATE", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.REACTIVATE", Privilege.ProcessSystemCommands)
                .Add("SYSTEM.PW_EXP", Privilege.ProcessSystemCommands)
            End With
            _privs = privs
        End Sub

    End Class

End Namespace
