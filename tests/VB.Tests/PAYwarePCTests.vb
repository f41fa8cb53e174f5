' Tests of 004's jobs: utilities, the user/role/privilege model, the message classes, TransactionStatus
' and the Tasks table adapter's connection.
Imports System.Data
Imports System.IO
Imports System.Reflection
Imports Ixdara.PAYwarePC
Imports Ixdara.PAYwarePC.Server
Imports Ixdara.PAYwarePC.SystemServices.Security.UserManagement
Imports Ixdara.PAYwarePC.CommercialDataSetTableAdapters
Imports Ixdara.PAYwarePC.TaskDataSetTableAdapters
Imports Ixdara.PAYwarePC.Util

Public Class PAYwarePCTests

    <Fact> Public Sub ParsesBothTracks()
        Dim tp As New TrackParser()
        tp.ParseTracks("%B4111111111111111^DOE/JOHN^25121010000?;4111111111111111=25121010000?", "")
        Assert.Equal("4111111111111111", tp.Track1Card)
        Assert.Equal("DOE/JOHN", tp.Track1Cardholder)
        Assert.Equal("2512", tp.Track1Expiry)
        Assert.Equal("4111111111111111", tp.Track2Card)
        Assert.Equal("2512", tp.Track2Expiry)
    End Sub

    <Fact> Public Sub TrackRules()
        Dim tp As New TrackParser()
        ' track 1 without its end sentinel
        tp.ParseTracks("%B5500000000000004^SMITH/ANN^2701101", "")
        Assert.Equal("5500000000000004", tp.Track1Card)
        Assert.Equal("2701", tp.Track1Expiry)
        ' a track 2 without "=" gets the fixed expiry
        tp.ParseTracks(";6011000000000004?", "")
        Assert.Equal("6011000000000004", tp.Track2Card)
        Assert.Equal("4912", tp.Track2Expiry)
        ' and so does one for the BPS processor
        tp.ParseTracks(";6011000000000004?", "BPS")
        Assert.Equal("6011000000000004", tp.Track2Card)
        Assert.Equal("4912", tp.Track2Expiry)
        ' the same parser keeps nothing of an earlier swipe
        Assert.Equal("", tp.Track1Card)
        Assert.False(tp.HasStandardTrack1)
        Assert.Throws(Of Exception)(Sub() tp.ParseTracks("not a card", ""))
    End Sub

    <Fact> Public Sub EncryptsToFileAndBack()
        Dim file As String = Path.GetTempFileName()
        Try
            Dim data As Byte() = Text.Encoding.UTF8.GetBytes("fuel station 42")
            FileEncryption.EncryptToFile(data, file)
            Assert.NotEqual(data, IO.File.ReadAllBytes(file))
            Assert.Equal(data, FileEncryption.DecryptFromFile(file))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact> Public Sub SelectsDistinctValuesWithNulls()
        Dim t As New DataTable()
        t.Columns.Add("Grade", GetType(String))
        For Each g As Object In New Object() {"Regular", DBNull.Value, "Diesel", "Regular", DBNull.Value}
            t.Rows.Add(g)
        Next
        Dim d As DataTable = DataTableHelper.SelectDistinct("Grades", t, "Grade")
        Assert.Equal(New Object() {DBNull.Value, "Diesel", "Regular"}, d.Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
    End Sub

    <Fact> Public Sub SortsListViewItemsByColumn()
        Dim a As New Windows.Forms.ListViewItem(New String() {"1", "diesel"})
        Dim b As New Windows.Forms.ListViewItem(New String() {"2", "Premium"})
        Dim sorter As New ListViewColumnSorter() With {.SortColumn = 1}
        Assert.Equal(0, sorter.Compare(a, b))
        sorter.Order = Windows.Forms.SortOrder.Ascending
        Assert.True(sorter.Compare(a, b) < 0)
        sorter.Order = Windows.Forms.SortOrder.Descending
        Assert.True(sorter.Compare(a, b) > 0)
    End Sub

    Private Shared Function UserWith(ByVal roleName As String, ByVal privileges As Integer, ByVal level As AuthorizationLevel, ByVal entity As Long) As User
        Dim ds As New UserInfoDataSet
        Dim roleRow = ds.Role.AddRoleRow(roleName, privileges, False)
        Dim userRow = ds.User.AddUserRow("jdoe", Nothing, False, "x", Date.Now, Nothing, Nothing)
        ds.UserRoles.AddUserRolesRow(userRow, entity, level, roleRow)
        Return User.CreateUser(ds)
    End Function

    <Fact> Public Sub UserPrivilegesByLevel()
        ' an account role covers the clients of that account (client 100010001 is in account 10001)
        Dim u As User = UserWith("Manager", Privilege.ProcessVoids, AuthorizationLevel.Account, 10001)
        Assert.Equal("jdoe", u.Identity.Name)
        Assert.True(u.IsInRole("Manager"))
        Assert.True(u.HasClientPrivilege(Privilege.ProcessVoids, 100010001))
        Assert.True(u.IsInClientRole("Manager", 100010001))
        Assert.False(u.HasClientPrivilege(Privilege.ProcessVoids, 100020001))
        Assert.False(u.HasClientPrivilege(Privilege.ProcessRefunds, 100010001))
        Assert.False(u.HasSystemPrivilege(Privilege.ProcessVoids))
        ' a system role with the All bit has every privilege
        Dim admin As User = UserWith("Administrator", Privilege.All, AuthorizationLevel.System, 0)
        Assert.True(admin.HasClientPrivilege(Privilege.ProcessRefunds, 100020001))
    End Sub

    <Fact> Public Sub RoleNamesAndPrivileges()
        Dim ds As New UserInfoDataSet
        Dim builtIn = Role.CreateRole(ds.Role.AddRoleRow("Administrator", Privilege.All, False))
        Assert.Equal("Administrator", builtIn.Name)
        Assert.Equal("Clerk", Role.CreateRole(ds.Role.AddRoleRow("Cashier", 0, False)).Name)
        Dim own = Role.CreateRole(ds.Role.AddRoleRow("Night shift", Privilege.ProcessSales Or Privilege.ProcessCashOut, True))
        Assert.Equal("Night shift", own.Name)
        Assert.Equal(New Privilege() {Privilege.ProcessSales, Privilege.ProcessCashOut}, own.Privileges)
    End Sub

    <Fact> Public Sub PasswordPolicyRules()
        Dim policy As New PasswordPolicy(90, 3, 8, 1, 1, 1)
        Assert.True(policy.IsPasswordFormatValid("Pump4Gas!"))
        Assert.False(policy.IsPasswordFormatValid("Test123%"))
        Assert.False(policy.IsPasswordFormatValid("Pump4<Gas"))
        Assert.False(policy.IsPasswordFormatValid("pump4gas!"))
        Assert.Contains("at least 8 characters", policy.GetDescription())
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() New PasswordPolicy(90, 3, 8, 4, 4, 1))
    End Sub

    <Fact> Public Sub RequiredPrivileges()
        Assert.Equal(Privilege.ProcessVoids, TransactionPrivilegeMap.GetRequiredPrivilege(FunctionType.PAYMENT, TransactionCommand.VOID))
        Assert.Equal(Privilege.ProcessRefunds, TransactionPrivilegeMap.GetRequiredPrivilege(FunctionType.PAYMENT, TransactionCommand.CREDIT))
        Assert.Equal(Privilege.None, TransactionPrivilegeMap.GetRequiredPrivilege(FunctionType.SYSTEM, TransactionCommand.VOID))
    End Sub

    <Fact> Public Sub MessageMasksSensitiveData()
        Dim tx As New PaymentTransaction
        tx.COMMAND = TransactionCommand.SALE
        tx.ACCT_NUM = "4111111111111111"
        tx.TRANS_AMOUNT = 25.5D
        Dim copy As New PaymentTransaction
        tx.CopyTo(copy)
        Assert.Equal("4111111111111111", copy.ACCT_NUM)
        Assert.Equal("*SENSITIVE DATA REMOVED*", tx.SafeClone().ACCT_NUM)
        Dim xml As String = tx.ToString()
        Assert.Contains("<TRANS_AMOUNT>25.5</TRANS_AMOUNT>", xml)
        Assert.Contains("<FUNCTION_TYPE>PAYMENT</FUNCTION_TYPE>", xml)
        Assert.DoesNotContain("FUNCTION_TYPESpecified", xml)
        Assert.DoesNotContain("4111111111111111", xml)
        Assert.Equal("4111111111111111", tx.ACCT_NUM)
    End Sub

    <Fact> Public Sub TransactionStatusEvents()
        Dim status As TransactionStatus = TransactionStatus.Instance()
        status.AddEventEntry("777-1", "Received", Date.Now, "sale")
        status.AddEventEntry("777-1", "Approved", Date.Now, "sale")
        Assert.Equal(New String() {"777-1"}, status.GetTransactionTraceIDsByClientID(777).ToArray())
        Assert.Equal("Approved", status.GetLastTransactionEvent("777-1").EventName)
        status.RemoveTransaction("777-1")
        Assert.Throws(Of ArgumentException)(Function() status.GetLastTransactionEvent("777-1"))
    End Sub

    ' The adapters' connection (Friend) comes from My.Settings; the tests point it at a fresh database.
    Private Shared Function OnTestDatabase(Of T)(ByVal adapter As T, ByVal db As String) As T
        Dim connection = GetType(T).GetProperty("Connection", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Contains("Initial Catalog=PAYwarePC", CType(connection.GetValue(adapter), SqlClient.SqlConnection).ConnectionString)
        connection.SetValue(adapter, New SqlClient.SqlConnection(Global.Tests.TestDatabase.ConnectionString(db)))
        Return adapter
    End Function

    <Fact> Public Sub TasksAdapterInsertsAndReads()
        Dim db As String = Global.Tests.TestDatabase.Create("004_IxdaraPAYwarePC/src/Database/PAYwarePC.sql")
        Dim tasks = OnTestDatabase(New TasksTableAdapter(), db)
        Assert.Equal(1, tasks.Insert(New Byte() {1, 2}, #1/2/2025#, #1/3/2025#, "Settle", "Batch", #1/2/2025 10:00:00 PM#, Nothing, "settle.dll", "none", "NEW", #2/1/2025#, Nothing, Nothing))
        Dim data = tasks.GetData()
        Assert.Equal(1, data.Count)
        Dim row = data(0)
        Assert.Equal("Settle", row.Name.Trim())
        Assert.Equal(New Byte() {1, 2}, row.AllProperties)
        Assert.True(row.IsPreviousExecuteNull())
    End Sub

    <Fact> Public Sub CommercialAdaptersKeepHeaderAndLines()
        Dim db As String = Global.Tests.TestDatabase.Create("004_IxdaraPAYwarePC/src/Database/PAYwarePC.sql")
        Dim headers = OnTestDatabase(New COMMERCIAL_L3_HEADER_TTableAdapter(), db)
        Dim lines = OnTestDatabase(New COMMERCIAL_L3_LINE_TTableAdapter(), db)
        Dim h = headers.GetData()
        Dim header = h.NewCOMMERCIAL_L3_HEADER_TRow()
        header.TROUTD = 1001
        header.FREIGHT_AMOUNT = 4.5D
        h.AddCOMMERCIAL_L3_HEADER_TRow(header)
        headers.Update(h)
        header.FREIGHT_AMOUNT = 5.25D
        Assert.Equal(1, headers.Update(h))
        lines.Insert(1001, 1, "Diesel", "D1", 40D, "L", Nothing, Nothing, Nothing, Nothing, Nothing, 60D, Nothing, Nothing, 1.5D)
        Assert.Equal(5.25D, headers.GetData().FindByTROUTD(1001).FREIGHT_AMOUNT)
        Assert.Equal(60D, lines.GetData().FindByTROUTDITEM_SEQ_NUM(1001, 1).ITEM_AMOUNT)
        ' a row changed by someone else since it was read is not overwritten
        Dim other = headers.GetData()
        other.FindByTROUTD(1001).FREIGHT_AMOUNT = 9D
        headers.Update(other)
        header.FREIGHT_AMOUNT = 1D
        Assert.Throws(Of DBConcurrencyException)(Function() headers.Update(h))
        ' nor one whose destination zip code someone else set
        Dim mine = headers.GetData()
        Dim theirs = headers.GetData()
        theirs.FindByTROUTD(1001).DEST_ZIP_CODE = "30301"
        headers.Update(theirs)
        mine.FindByTROUTD(1001).FREIGHT_AMOUNT = 2D
        Assert.Throws(Of DBConcurrencyException)(Function() headers.Update(mine))
    End Sub

End Class
