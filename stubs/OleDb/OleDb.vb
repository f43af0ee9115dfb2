' Stand-in for System.Data.OleDb, whose Mono build throws NotImplementedException even in
' New OleDbConnection(). Compiled into the program itself: a type of the program's own source wins
' over System.Data's of the same name, so no caller changes. Every statement goes to PostgreSQL
' through Npgsql and the SQL Server stand-in (stubs/SqlServer), with ? bound by position. Errors come
' as OleDbException with the server's message and SQL Server's native error number.
' OleDbType is System.Data's own.
Imports Npgsql
Imports SqlServerStandIn

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Private npg As NpgsqlConnection
        Private text As String = ""
        Private ReadOnly spares As New List(Of NpgsqlConnection)

        Public Property ConnectionString As String
            Get
                Return text
            End Get
            Set(value As String)
                If npg IsNot Nothing Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                text = value
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(npg Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub Open()
            If npg IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Try
                npg = TSql.Open(text)
            Catch ex As Exception
                Throw OleDbException.From(ex)
            End Try
        End Sub

        Public Sub Close()
            If npg Is Nothing Then Return
            npg.Dispose()
            npg = Nothing
            spares.ForEach(Sub(c) c.Dispose())
            spares.Clear()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ' the connection's own session runs its commands in the transaction, as Npgsql does
        Public Function BeginTransaction() As OleDbTransaction
            Try
                Return New OleDbTransaction(Session("BeginTransaction").BeginTransaction())
            Catch ex As Exception
                Throw OleDbException.From(ex)
            End Try
        End Function

        Friend Function Session(use As String) As NpgsqlConnection
            If npg Is Nothing Then Throw New InvalidOperationException(use & " requires an open and available Connection. The connection's current state is closed.")
            ' While a reader still streams rows, SQL Server's OLE DB provider runs the next command on another
            ' connection of its own.
            Dim idle = Function(c As NpgsqlConnection) (c.FullState And (ConnectionState.Fetching Or ConnectionState.Executing)) = 0
            If idle(npg) Then Return npg
            Dim spare = spares.FirstOrDefault(idle)
            If spare Is Nothing Then
                spare = TSql.Open(text)
                spares.Add(spare)
            End If
            Return spare
        End Function
    End Class

    Public Class OleDbTransaction
        Private ReadOnly t As NpgsqlTransaction

        Friend Sub New(transaction As NpgsqlTransaction)
            t = transaction
        End Sub

        Public Sub Commit()
            t.Commit()
        End Sub

        Public Sub Rollback()
            t.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    ' the names are not used: OLE DB binds ? placeholders by position
    Public Class OleDbParameterCollection
        Private ReadOnly list As New List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            list.Add(p)
            Return p
        End Function

        ''' <summary>
        ''' The OLE DB type is ignored, so the value is later bound untyped or by its own type,
        ''' whereas System.Data's sets OleDbType on the new parameter.
        ''' </summary>
        Public Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return AddWithValue(parameterName, Nothing)
        End Function

        Public Sub Clear()
            list.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Friend Function Values() As IList
            Return list.ConvertAll(Function(p) p.Value)
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        ''' <summary>
        ''' The command type is stored but never read, so the text always runs as a batch, whereas
        ''' System.Data's runs StoredProcedure and TableDirect commands differently.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        ''' <summary>
        ''' A timeout of 0 leaves Npgsql's own default in place, because the command only sets a
        ''' positive value, whereas System.Data reads 0 as no limit.
        ''' </summary>
        Public Property CommandTimeout As Integer = 30
        ''' <summary>
        ''' The transaction is stored but never read: a command joins the connection's transaction
        ''' by running on its session. System.Data's throws if a command on a connection with a
        ''' pending local transaction has none set.
        ''' </summary>
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteScalar() As Object
            Return Run("ExecuteScalar", Function(c) c.ExecuteScalar())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Run("ExecuteNonQuery", Function(c) c.ExecuteNonQuery())
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return Run("ExecuteReader", Function(c) New OleDbDataReader(c.ExecuteReader(), c.Connection, CommandText))
        End Function

        ''' <summary>
        ''' The body is empty and releases nothing, unlike System.Data's, which releases the
        ''' command's resources.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ' runs f on this command made PostgreSQL's; a server error becomes an OleDbException
        Friend Function Run(Of T)(use As String, f As Func(Of NpgsqlCommand, T)) As T
            If Connection Is Nothing Then Throw New InvalidOperationException(use & ": Connection property has not been initialized.")
            Dim session = Connection.Session(use)
            Try
                Return f(TSql.Command(session, CommandText, Parameters.Values(), CommandTimeout))
            Catch ex As Exception
                Throw OleDbException.From(ex)
            End Try
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable
        Private ReadOnly r As NpgsqlDataReader
        Private ReadOnly session As NpgsqlConnection
        Private ReadOnly sql As String
        Private names As String()

        Friend Sub New(reader As NpgsqlDataReader, conn As NpgsqlConnection, text As String)
            r = reader
            session = conn
            sql = text
        End Sub

        Public Function Read() As Boolean
            Try
                Return r.Read()
            Catch ex As Exception
                Throw OleDbException.From(ex)
            End Try
        End Function

        Public Function NextResult() As Boolean
            Try
                names = Nothing
                Return r.NextResult()
            Catch ex As Exception
                Throw OleDbException.From(ex)
            End Try
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return r.HasRows
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property

        ' as SQL Server names the column (see TSql.Names)
        Public Function GetName(ordinal As Integer) As String
            If names Is Nothing Then names = TSql.Names(session, sql, Enumerable.Range(0, r.FieldCount).Select(Function(i) r.GetName(i)).ToArray())
            Return names(ordinal)
        End Function

        ' by name without regard to case, or by position
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return r(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return r(ordinal)
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property

        Public ReadOnly Property RecordsAffected As Integer
            Get
                Return r.RecordsAffected
            End Get
        End Property

        Public Sub Close()
            r.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Property SelectCommand As OleDbCommand

        Public Function Fill(dataTable As DataTable) As Integer
            Dim first = dataTable.Columns.Count
            Return SelectCommand.Run("Fill", Function(c) Named(New NpgsqlDataAdapter(c).Fill(dataTable), c, dataTable, first))
        End Function

        Public Function Fill(dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Dim first = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable).Columns.Count, 0)
            Return SelectCommand.Run("Fill", Function(c) Named(New NpgsqlDataAdapter(c).Fill(dataSet, srcTable), c, dataSet.Tables(srcTable), first))
        End Function

        ' names the columns that Fill added to a table (from first on) as SQL Server would (see TSql.Names);
        ' gives back count
        Private Function Named(count As Integer, c As NpgsqlCommand, table As DataTable, first As Integer) As Integer
            If table Is Nothing OrElse table.Columns.Count = first Then Return count
            Dim names = TSql.Names(c.Connection, SelectCommand.CommandText, table.Columns.Cast(Of DataColumn)().Skip(first).Select(Function(x) x.ColumnName).ToArray())
            For i = 0 To names.Length - 1
                ' (by way of another name: Mono's column collection keeps the old key when only the case
                ' changes, and DataTable.Merge then adds the column a second time)
                table.Columns(first + i).ColumnName = Guid.NewGuid().ToString("N")
                table.Columns(first + i).ColumnName = names(i)
            Next
            Return count
        End Function

        ' the rows of an ADODB Recordset, from its current row on, into table srcTable of dataSet
        Public Function Fill(dataSet As DataSet, ADODBRecordSet As Global.ADODB.Recordset, srcTable As String) As Integer
            Dim rs = ADODBRecordSet, rows As New List(Of Object())
            Do While Not rs.EOF
                Dim row(rs.Fields.Count - 1) As Object
                For i = 0 To row.Length - 1
                    row(i) = rs.Fields(i).Value
                Next
                rows.Add(row)
                rs.MoveNext()
            Loop
            Dim table = If(dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
            Dim map(rs.Fields.Count - 1) As Integer, added As New List(Of String)
            For i = 0 To map.Length - 1
                Dim name = rs.Fields(i).Name, col = name, k = 0
                Do While added.Contains(col.ToLowerInvariant())
                    k += 1
                    col = name & k
                Loop
                added.Add(col.ToLowerInvariant())
                If Not table.Columns.Contains(col) Then
                    Dim sample = rows.Select(Function(v) v(i)).FirstOrDefault(Function(v) Not IsDBNull(v))
                    table.Columns.Add(col, If(sample Is Nothing, GetType(String), sample.GetType()))
                End If
                map(i) = table.Columns.IndexOf(col)
            Next
            For Each values In rows
                Dim row = table.NewRow()
                For i = 0 To map.Length - 1
                    row(map(i)) = values(i)
                Next
                table.Rows.Add(row)
            Next
            Return rows.Count
        End Function
    End Class

    Public Class OleDbError
        Friend Sub New(nativeError As Integer)
            Me.NativeError = nativeError
        End Sub

        Public ReadOnly Property NativeError As Integer
    End Class

    Public Class OleDbErrorCollection
        Private ReadOnly list As New List(Of OleDbError)

        Friend Sub New(e As OleDbError)
            list.Add(e)
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As OleDbError
            Get
                Return list(index)
            End Get
        End Property
    End Class

    Public Class OleDbException
        Inherits Common.DbException

        Private Sub New(message As String, nativeError As Integer, inner As Exception)
            MyBase.New(message, inner)
            ' Every error gets this one HRESULT here, whereas System.Data's carries the provider's
            ' own HRESULT, which differs by error.
            HResult = &H80040E14
            Errors = New OleDbErrorCollection(New OleDbError(nativeError))
        End Sub

        Public ReadOnly Property Errors As OleDbErrorCollection

        Friend Shared Function From(ex As Exception) As Exception
            If TypeOf ex Is OleDbException OrElse TypeOf ex Is InvalidOperationException Then Return ex
            Return New OleDbException(ex.Message, TSql.NativeError(ex), ex)
        End Function
    End Class

    ' SQL Server's quoting, which the SQL Server stand-in reads
    Public Class OleDbCommandBuilder
        Implements IDisposable

        ''' <summary>
        ''' The connection argument is ignored and the brackets are fixed, whereas System.Data's
        ''' takes its quote marks from QuotePrefix and QuoteSuffix or asks the connection's provider
        ''' for them.
        ''' </summary>
        Public Function QuoteIdentifier(unquotedIdentifier As String, connection As OleDbConnection) As String
            Return "[" & unquotedIdentifier.Replace("]", "]]") & "]"
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' Only the base builder's keyed access is here, unlike System.Data's, which adds typed
    ''' properties such as Provider, DataSource and FileName.
    ''' </summary>
    Public Class OleDbConnectionStringBuilder
        Inherits Common.DbConnectionStringBuilder
    End Class

End Namespace
