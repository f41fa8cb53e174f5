' Moves rows between the dbo.Tasks table of a SQL Server database and a TasksDataTable held in
' memory. A single SqlDataAdapter, one SqlConnection and a one-element array of SELECT commands
' are each built on first access and then shared by every method. Fill and GetData run the SELECT
' through the adapter, the Update overloads hand rows to the adapter, and Insert binds its
' arguments by position to the adapter's INSERT command and runs it directly. Assigning Connection
' re-points every command that already exists, so callers can swap the connection without
' rebuilding commands.
Namespace TaskDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TasksTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created by InitAdapter on the first read of Adapter. It holds the table mapping and the
        ''' INSERT command. Fill and GetData assign its SelectCommand on each call rather than once.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Built from the application settings on the first read of Connection and never opened
        ''' there. Insert opens and closes it itself, while Fill lets the adapter open and close it.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' SELECT commands addressed by index. InitCommandCollection creates exactly one element,
        ''' index 0, which Fill and GetData both use.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' Starts true because the constructor sets it. Fill reads it to decide whether to empty
        ''' the target table before loading.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' Repeated Fill calls on the same table therefore replace its contents rather than
            ' adding to what is already there, unless a caller turns this off.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' InitAdapter reads Connection, which may call InitConnection in turn, so the
                ' order in which the adapter and the connection are first touched does not matter.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is stored before the adapter and commands are touched below. If
                ' reading Adapter or CommandCollection creates them at this point, they pick up
                ' the new connection straight away.
                Me._connection = value
                ' Only InsertCommand is assigned in InitAdapter, so for this adapter the
                ' DeleteCommand and UpdateCommand checks find Nothing and are skipped.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Reading CommandCollection here forces InitCommandCollection if needed, so the
                ' SELECT command also ends up on the new connection.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' Built lazily so the SELECT command is created only when Fill, GetData or the
                ' Connection setter first needs it.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' The source table name "Table" is the name the adapter gives the first result set,
            ' and it is mapped onto the "Tasks" DataTable. Each column is mapped to a column of
            ' the same name, so nothing is renamed; the list only fixes which columns move.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Tasks"
            tableMapping.ColumnMappings.Add("TaskID", "TaskID")
            tableMapping.ColumnMappings.Add("AllProperties", "AllProperties")
            tableMapping.ColumnMappings.Add("StartDateTime", "StartDateTime")
            tableMapping.ColumnMappings.Add("EndDateTime", "EndDateTime")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("TaskType", "TaskType")
            tableMapping.ColumnMappings.Add("NextExecute", "NextExecute")
            tableMapping.ColumnMappings.Add("PreviousExecute", "PreviousExecute")
            tableMapping.ColumnMappings.Add("AssemblyPath", "AssemblyPath")
            tableMapping.ColumnMappings.Add("Parameters", "Parameters")
            tableMapping.ColumnMappings.Add("Status", "Status")
            tableMapping.ColumnMappings.Add("Expires", "Expires")
            tableMapping.ColumnMappings.Add("RecurrenceID", "RecurrenceID")
            tableMapping.ColumnMappings.Add("Recurrence", "Recurrence")
            ' The mapping must be added before any Fill or Update call, because the adapter uses
            ' it to route result and row columns.
            Me._adapter.TableMappings.Add(tableMapping)
            ' The INSERT lists every mapped column except TaskID, so the INSERT never supplies a
            ' TaskID value. The parameters below must stay in this order, because Insert sets them
            ' by index from 0 (AllProperties) to 12 (Recurrence).
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Tasks] ([AllProperties], [StartDateTime], [EndDateTime], [Nam"& _ 
                "e], [TaskType], [NextExecute], [PreviousExecute], [AssemblyPath], [Parameters], "& _ 
                "[Status], [Expires], [RecurrenceID], [Recurrence]) VALUES (@AllProperties, @Star"& _ 
                "tDateTime, @EndDateTime, @Name, @TaskType, @NextExecute, @PreviousExecute, @Asse"& _ 
                "mblyPath, @Parameters, @Status, @Expires, @RecurrenceID, @Recurrence)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Each parameter is an input bound to the same-named source column with
            ' DataRowVersion.Current. When Update processes an Added row, it therefore reads the
            ' row's current values. When Insert runs the command directly, it overwrites Value by
            ' index instead.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AllProperties", Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AllProperties", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartDateTime", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartDateTime", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndDateTime", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndDateTime", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TaskType", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TaskType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NextExecute", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NextExecute", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreviousExecute", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreviousExecute", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AssemblyPath", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AssemblyPath", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Parameters", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Parameters", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Expires", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Expires", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RecurrenceID", Global.System.Data.SqlDbType.UniqueIdentifier, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecurrenceID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Recurrence", Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Recurrence", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            ' The connection string comes from My.MySettings, so changing the setting redirects
            ' every adapter instance created afterwards.
            Me._connection.ConnectionString = My.MySettings.Default.PAYwarePCConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            ' The upper bound is 0, so the array has a length of one.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' No WHERE clause, so Fill and GetData always load every row of dbo.Tasks, in the
            ' order the server returns them.
            Me._commandCollection(0).CommandText = "SELECT TaskID, AllProperties, StartDateTime, EndDateTime, Name, TaskType, NextEx"& _ 
                "ecute, PreviousExecute, AssemblyPath, Parameters, Status, Expires, RecurrenceID,"& _ 
                " Recurrence FROM dbo.Tasks"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As TaskDataSet.TasksDataTable) As Integer
            ' SelectCommand is assigned on every call because the adapter is shared and carries no
            ' SELECT until one of these methods runs.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' When ClearBeforeFill is false, the existing rows stay and the adapter adds to them
            ' or refreshes them. For example, a table holding 3 rows filled from 5 database rows
            ' ends up with 5 rows if keys match and 8 rows if they do not.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Returns the number of rows the adapter added or refreshed, not the final row count
            ' of the table.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As TaskDataSet.TasksDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A fresh table is always empty, so ClearBeforeFill has no bearing here, and the
            ' caller gets a table that no other caller holds.
            Dim dataTable As TaskDataSet.TasksDataTable = New TaskDataSet.TasksDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As TaskDataSet.TasksDataTable) As Integer
            ' The adapter sends each row according to its RowState: Added rows go through
            ' InsertCommand, and Unchanged rows are skipped. The result is the number of rows the
            ' database reported as affected.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As TaskDataSet) As Integer
            ' Only the "Tasks" table of the dataset is processed; any other tables in it are left
            ' untouched.
            Return Me.Adapter.Update(dataSet, "Tasks")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' A single row is wrapped in a one-element array so it follows the same path as the
            ' array overload below.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal AllProperties() As Byte, ByVal StartDateTime As Date, ByVal EndDateTime As Date, ByVal Name As String, ByVal TaskType As String, ByVal NextExecute As Date, ByVal PreviousExecute As Global.System.Nullable(Of Date), ByVal AssemblyPath As String, ByVal Parameters As String, ByVal Status As String, ByVal Expires As Date, ByVal RecurrenceID As Global.System.Nullable(Of Global.System.Guid), ByVal Recurrence() As Byte) As Integer
            ' The parameters are filled in order, and a later check such as the one for
            ' AssemblyPath can throw after earlier values are set. This does no harm because every
            ' call assigns all 13 values again before executing.
            If (AllProperties Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AllProperties")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(AllProperties,Byte())
            End If
            ' Date arguments are value types and cannot be Nothing, so they are bound directly.
            ' Only the Nullable arguments PreviousExecute and RecurrenceID can become DBNull.
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(StartDateTime,Date)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(EndDateTime,Date)
            ' Name and TaskType map Nothing to DBNull, so the INSERT stores NULL. AllProperties,
            ' AssemblyPath, Parameters and Status instead reject Nothing with
            ' ArgumentNullException before anything is sent.
            If (Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Name,String)
            End If
            If (TaskType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(TaskType,String)
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(NextExecute,Date)
            ' For example, a PreviousExecute passed as Nothing has HasValue False and is stored as
            ' NULL, while a set date is unwrapped and stored as that date.
            If (PreviousExecute.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PreviousExecute.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (AssemblyPath Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AssemblyPath")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(AssemblyPath,String)
            End If
            If (Parameters Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Parameters")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Parameters,String)
            End If
            If (Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Status")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Status,String)
            End If
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(Expires,Date)
            If (RecurrenceID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(RecurrenceID.Value,System.Guid)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            ' An empty array is not Nothing, so it is bound as a zero-length value rather than
            ' NULL.
            If (Recurrence Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Recurrence,Byte())
            End If
            ' The state is captured before opening so the Finally block can put the connection
            ' back the way the caller had it.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            ' The Open flag is tested with a bitwise And, so the connection is opened only when
            ' that flag is not set.
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery returns the row count SQL Server reports for the INSERT
                ' statement.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' The connection is closed only if it was closed on entry, so a connection the
                ' caller opened stays open. This runs even when ExecuteNonQuery throws, so a
                ' connection opened here is not left open.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
