' 004Example: calls the main jobs of 004: TrackParser, FileEncryption, DataTableHelper.SelectDistinct,
' the user model (User.CreateUser, Role, PasswordPolicy, TransactionPrivilegeMap), a message's
' SafeClone/ToString/CopyTo, TransactionStatus, and the Tasks table adapter on the database that the
' config names. Usage: 004Example [swipe] [text-to-encrypt] [password] [db]
Imports System.IO
Imports System.Text
Imports Ixdara.PAYwarePC.Server
Imports Ixdara.PAYwarePC.SystemServices.Security.UserManagement
Imports Ixdara.PAYwarePC.CommercialDataSetTableAdapters
Imports Ixdara.PAYwarePC.TaskDataSetTableAdapters
Imports Ixdara.PAYwarePC.Util
Imports Ixdara.PAYwarePC

Module Program
    Function Main(ByVal args As String()) As Integer
        Dim swipe As String = Arg(args, 0, "%B4111111111111111^DOE/JOHN^25121010000?;4111111111111111=25121010000?")
        Dim text As String = Arg(args, 1, "fuel station")
        Dim password As String = Arg(args, 2, "Pump4Gas!")

        ' Swipe
        Dim tp As New TrackParser()
        Try
            tp.ParseTracks(swipe, "")
        Catch ex As Exception
            Console.WriteLine("Error: {0}", ex.Message)
            Return 1
        End Try
        Console.WriteLine("Track 1: card {0}, holder {1}, expiry {2}", tp.Track1Card, tp.Track1Cardholder, tp.Track1Expiry)
        Console.WriteLine("Track 2: card {0}, expiry {1}", tp.Track2Card, tp.Track2Expiry)

        ' Encrypt to a file and back
        Dim file As String = Path.Combine(Path.GetTempPath(), "004Example.bin")
        FileEncryption.EncryptToFile(Encoding.UTF8.GetBytes(text), file)
        Dim back As Byte() = FileEncryption.DecryptFromFile(file)
        Console.WriteLine("Encrypted {0} bytes to {1}; decrypted {2} bytes: {3}", Encoding.UTF8.GetByteCount(text), file, back.Length, Encoding.UTF8.GetString(back))
        IO.File.Delete(file)

        ' Distinct values of a column
        Dim sales As New DataTable("Sales")
        sales.Columns.Add("Grade", GetType(String))
        For Each g As String In New String() {"Regular", "Premium", "Regular", "Diesel", "Premium"}
            sales.Rows.Add(g)
        Next
        Dim grades As DataTable = DataTableHelper.SelectDistinct("Grades", sales, "Grade")
        Console.WriteLine("Distinct grades: {0}", String.Join(", ", grades.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToArray()))

        ' A user with a manager role on account 10001, and the password rules
        Dim ds As New UserInfoDataSet
        Dim roleRow = ds.Role.AddRoleRow("Manager", Privilege.ProcessSales Or Privilege.ProcessVoids, False)
        Dim userRow = ds.User.AddUserRow("jdoe", Nothing, False, password, Date.Now, Nothing, Nothing)
        ds.UserRoles.AddUserRolesRow(userRow, 10001, AuthorizationLevel.Account, roleRow)
        Dim u As User = User.CreateUser(ds)
        Dim role As Role = Role.CreateRole(roleRow)
        Console.WriteLine("User {0}: role {1} privileges {2}", u.Identity.Name, role.Name, String.Join(",", role.Privileges.Select(Function(p) p.ToString()).ToArray()))
        Console.WriteLine("  void on client 100010001: {0}; refund: {1}; system privilege: {2}", u.HasClientPrivilege(Privilege.ProcessVoids, 100010001), u.HasClientPrivilege(Privilege.ProcessRefunds, 100010001), u.HasSystemPrivilege(Privilege.ProcessSales))
        Console.WriteLine("  PAYMENT.VOID needs {0}", TransactionPrivilegeMap.GetRequiredPrivilege(FunctionType.PAYMENT, TransactionCommand.VOID))
        Dim policy As New PasswordPolicy(90, 3, 8, 1, 1, 1)
        Console.WriteLine("  password {0} valid: {1}", password, policy.IsPasswordFormatValid(password))

        ' A payment message: CopyTo, SafeClone masking and ToString
        Dim tx As New PaymentTransaction
        tx.FUNCTION_TYPE = FunctionType.PAYMENT
        tx.COMMAND = TransactionCommand.SALE
        tx.CLIENT_ID = 100010001
        tx.ACCT_NUM = tp.Track2Card
        tx.TRANS_AMOUNT = 25.5D
        Dim copy As New PaymentTransaction
        tx.CopyTo(copy)
        Console.WriteLine("Copy: account {0} amount {1}; safe clone account: {2}", copy.ACCT_NUM, copy.TRANS_AMOUNT, tx.SafeClone().ACCT_NUM)
        Console.WriteLine(tx.ToString())

        ' Transaction status events
        Dim status As TransactionStatus = TransactionStatus.Instance()
        status.AddEventEntry("100010001-1", "Received", Date.Now, "sale received")
        status.AddEventEntry("100010001-1", "Approved", Date.Now, "sale approved")
        Console.WriteLine("Status IDs of client 100010001: {0}; last event {1}", String.Join(",", status.GetTransactionTraceIDsByClientID(100010001).ToArray()), status.GetLastTransactionEvent("100010001-1").EventName)

        ' The Tasks table on the database of the config (needs the SQL Server stand-in)
        If args.Length > 3 AndAlso args(3) = "db" Then
            Dim adapter As New TasksTableAdapter()
            adapter.Insert(New Byte() {1, 2}, Date.Now, Date.Now.AddDays(1), "Settle", "Batch", Date.Now.AddHours(1), Nothing, "settle.dll", "none", "NEW", Date.Now.AddDays(2), Guid.NewGuid(), Nothing)
            Dim tasks = adapter.GetData()
            Console.WriteLine("Tasks in the database: {0}, last {1}", tasks.Count, tasks(tasks.Count - 1).Name.Trim())

            ' A commercial (level 3) header and line: insert, update, read back, delete
            Dim troutd As Integer = CInt(Date.Now.Ticks Mod 1000000000)
            Dim headers As New COMMERCIAL_L3_HEADER_TTableAdapter()
            Dim h = headers.GetData()
            Dim header = h.NewCOMMERCIAL_L3_HEADER_TRow()
            header.TROUTD = troutd
            header.TYPE = "L3"
            header.FREIGHT_AMOUNT = 4.5D
            h.AddCOMMERCIAL_L3_HEADER_TRow(header)
            headers.Update(h)
            header.FREIGHT_AMOUNT = 5.25D
            headers.Update(h)
            Dim lines As New COMMERCIAL_L3_LINE_TTableAdapter()
            lines.Insert(troutd, 1, "Diesel", "D1", 40D, "L", Nothing, Nothing, Nothing, Nothing, Nothing, 60D, Nothing, Nothing, 1.5D)
            Dim line = lines.GetData().FindByTROUTDITEM_SEQ_NUM(troutd, 1)
            Console.WriteLine("Header {0}: freight {1}; line 1: {2} {3} {4} = {5}", troutd, headers.GetData().FindByTROUTD(troutd).FREIGHT_AMOUNT, line.ITEM_DESC, line.ITEM_QUANTITY, line.ITEM_UOM, line.ITEM_AMOUNT)
            line.Delete()
            lines.Update(line)
            header.Delete()
            headers.Update(h)
            Console.WriteLine("Header {0} after delete: {1}", troutd, If(headers.GetData().FindByTROUTD(troutd) Is Nothing, "gone", "still there"))
        End If
        Return 0
    End Function

    ' The argument at index i, or the given default where it is absent or empty
    Private Function Arg(ByVal args As String(), ByVal i As Integer, ByVal defaultValue As String) As String
        Return If(args.Length > i AndAlso args(i) <> "", args(i), defaultValue)
    End Function
End Module
