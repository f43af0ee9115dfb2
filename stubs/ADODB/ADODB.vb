' Stand-in for ADODB (Microsoft ActiveX Data Objects, a COM library not to be had here): hands
' every statement to PostgreSQL through Npgsql and the SQL Server stand-in (stubs/SqlServer).
' A Recordset holds all its rows. RecordCount is their number, but -1 for a forward-only cursor
' (the default, and Command.Execute's) on the server side, as ADO gives it. Update writes back to the
' row it read (an updatable Recordset's, one of a lock type other than read-only, knows where each is).
' Errors come as COMException with the server's message, as ADO's do.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Npgsql
Imports SqlServerStandIn

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
        adCmdText = 1
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adVarChar = 200
        adVarWChar = 202
    End Enum

    Public Enum StreamTypeEnum
        adTypeBinary = 1
    End Enum

    Public Enum SaveOptionsEnum
        adSaveCreateOverWrite = 2
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum EditModeEnum
        adEditNone = 0
        adEditInProgress = 1
    End Enum

    Public Enum CursorLocationEnum
        adUseClient = 3
    End Enum

    Friend Module Failure
        ''' <summary>
        ''' Every error built from a message carries E_FAIL (80004005), whereas ADO raises these
        ''' messages with their own numbers, such as 3021 for the BOF/EOF one or 3705 for an object
        ''' that is already open; only Closed below carries ADO's own code.
        ''' </summary>
        Public Function Err(message As String) As COMException
            Return New COMException(message, &H80004005)
        End Function

        Public Function Err(ex As Exception) As COMException
            Return If(TryCast(ex, COMException), New COMException(ex.Message, &H80004005))
        End Function

        Public Function Closed() As COMException
            Return New COMException("Operation is not allowed when the object is closed.", &H800A0E78)
        End Function
    End Module

    Public Class Connection
        Private npg As NpgsqlConnection
        Private text As String = ""

        Public Property CommandTimeout As Integer = 30

        Public Property ConnectionString As String
            Get
                Return text
            End Get
            Set(value As String)
                If npg IsNot Nothing Then Throw Err("Operation is not allowed when the object is open.")
                text = value
            End Set
        End Property

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(npg Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public Sub Open(Optional ConnectionString As String = "")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            If npg IsNot Nothing Then Throw Err("Operation is not allowed when the object is open.")
            Try
                npg = TSql.Open(text)
            Catch ex As Exception
                Throw Err(ex)
            End Try
        End Sub

        Public Sub Close()
            If npg Is Nothing Then Throw Closed()
            npg.Dispose()
            npg = Nothing
        End Sub

        Friend ReadOnly Property Session As NpgsqlConnection
            Get
                If npg Is Nothing Then Throw Closed()
                Return npg
            End Get
        End Property
    End Class

    Public Class Parameter
        Friend Property Value As Object
    End Class

    Public Class Parameters
        Friend ReadOnly List As New List(Of Parameter)

        Public Sub Append(Item As Parameter)
            List.Add(Item)
        End Sub
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdUnspecified
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = 0, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            ' Only Value is kept. Name, Type, Direction and Size are ignored, whereas an ADO
            ' Parameter holds each of them.
            Return New Parameter With {.Value = Value}
        End Function

        ' runs the command; a statement that gives rows gives an open Recordset of them
        Public Function Execute() As Recordset
            ' ADO's Execute takes optional RecordsAffected, Parameters and Options arguments, and
            ' this one takes none. A statement that gives no rows still yields an open Recordset
            ' with no fields, where ADO returns a closed one.
            Dim rs As New Recordset()
            rs.Open(Me)
            Return rs
        End Function
    End Class

    Public Class Field
        Implements IConvertible
        Private ReadOnly rs As Recordset
        Private ReadOnly index As Integer

        Friend Sub New(owner As Recordset, i As Integer, fieldName As String)
            rs = owner
            index = i
            Name = fieldName
        End Sub

        Public ReadOnly Property Name As String

        Public Property Value As Object
            Get
                Return rs.Current(index)
            End Get
            Set(v As Object)
                ' The value is kept whatever LockType the Recordset was opened with, and Update
                ' later writes it. ADO refuses to set a field of a read-only Recordset.
                rs.Change(index, v)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Convert.ToString(Value)
        End Function

        ' rs!COL stands for the field's Value, as ADO's default property gives it: CShort, CInt and
        ' CStr of a Field, a Field added to a number, and the run-time conversions (CLng of an Object
        ' holding a Field) all take its Value.
        Public Shared Narrowing Operator CType(f As Field) As Short
            Return CShort(f.Value)
        End Operator

        Public Shared Narrowing Operator CType(f As Field) As Integer
            Return CInt(f.Value)
        End Operator

        Public Shared Narrowing Operator CType(f As Field) As String
            Return CStr(f.Value)
        End Operator

        Public Shared Operator +(a As Object, f As Field) As Object
            Return a + f.Value
        End Operator

        Private Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return Convert.GetTypeCode(Value)
        End Function

        Private Function ToBoolean(p As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Convert.ToBoolean(Value, p)
        End Function

        Private Function ToChar(p As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Convert.ToChar(Value, p)
        End Function

        Private Function ToSByte(p As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Convert.ToSByte(Value, p)
        End Function

        Private Function ToByte(p As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Convert.ToByte(Value, p)
        End Function

        Private Function ToInt16(p As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Convert.ToInt16(Value, p)
        End Function

        Private Function ToUInt16(p As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Convert.ToUInt16(Value, p)
        End Function

        Private Function ToInt32(p As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Convert.ToInt32(Value, p)
        End Function

        Private Function ToUInt32(p As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Convert.ToUInt32(Value, p)
        End Function

        Private Function ToInt64(p As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Convert.ToInt64(Value, p)
        End Function

        Private Function ToUInt64(p As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Convert.ToUInt64(Value, p)
        End Function

        Private Function ToSingle(p As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Convert.ToSingle(Value, p)
        End Function

        Private Function ToDouble(p As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Convert.ToDouble(Value, p)
        End Function

        Private Function ToDecimal(p As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Convert.ToDecimal(Value, p)
        End Function

        Private Function ToDateTime(p As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Convert.ToDateTime(Value, p)
        End Function

        Private Function ToText(p As IFormatProvider) As String Implements IConvertible.ToString
            Return Convert.ToString(Value, p)
        End Function

        Private Function ToType(t As Type, p As IFormatProvider) As Object Implements IConvertible.ToType
            Return Convert.ChangeType(Value, t, p)
        End Function
    End Class

    Public Class Fields
        Friend ReadOnly List As New List(Of Field)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' by position or by name, without regard to case (the first of a repeated name)
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim f = List.Find(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If f Is Nothing Then Throw Err("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                    Return f
                End If
                Dim i = CInt(Index)
                If i < 0 OrElse i >= List.Count Then Throw Err("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return List(i)
            End Get
        End Property
    End Class

    ' The Recordset's interface, as a variable may be declared
    Public Interface _Recordset
        Property ActiveConnection As Object
        ReadOnly Property Fields As Fields
        ReadOnly Property EOF As Boolean
        Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
        Sub MoveFirst()
        Sub MoveNext()
        Sub Close()
    End Interface

    Public Class Recordset
        Implements _Recordset
        Private rows As List(Of Object())
        Private changed As New Dictionary(Of Integer, Object)
        Private conn As Connection
        Private sql As String
        Private pos As Integer
        Private counted As Boolean
        Private located As Boolean

        Public Property ActiveConnection As Object Implements _Recordset.ActiveConnection
        ''' <summary>
        ''' Starts at 0 rather than ADO's default of adUseServer, so only an explicit adUseClient
        ''' changes anything (it makes RecordCount count the rows).
        ''' </summary>
        Public Property CursorLocation As CursorLocationEnum
        Public ReadOnly Property Fields As New Fields Implements _Recordset.Fields

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        ' Source: T-SQL text or a Command; ActiveConnection: a Connection (else the one set before)
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1) Implements _Recordset.Open
            If rows IsNot Nothing Then Throw Err("Operation is not allowed when the object is open.")
            Dim values As IList = Nothing
            Dim cmd = TryCast(Source, Command)
            If cmd IsNot Nothing Then
                Source = cmd.CommandText
                values = cmd.Parameters.List.ConvertAll(Function(p) p.Value)
                If ActiveConnection Is Nothing OrElse ActiveConnection Is Type.Missing Then ActiveConnection = cmd.ActiveConnection
            End If
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            conn = TryCast(Me.ActiveConnection, Connection)
            If conn Is Nothing Then Throw Err("The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
            sql = CStr(Source)
            ' an updatable recordset of a table's rows also reads where each row is (its ctid, after the
            ' fields), so that Update writes the row it read; a statement that cannot give it is read as it is
            Dim table = Regex.Match(sql, "^\s*SELECT\s+(?!DISTINCT\b).*?\s(?=FROM\s+([\w.\[\]""]+)(\s+(AS\s+)?(?!(WHERE|INNER|LEFT|RIGHT|FULL|CROSS|JOIN|ORDER|GROUP|UNION)\b)(\w+))?)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            located = LockType > LockTypeEnum.adLockReadOnly AndAlso table.Success AndAlso table.Value.Count(Function(c) c = "("c) = table.Value.Count(Function(c) c = ")"c)
            Dim loaded As New List(Of Object())
            Dim read = Sub(text As String)
                           loaded.Clear()
                           Using c = TSql.Command(conn.Session, text, values, conn.CommandTimeout), r = c.ExecuteReader()
                               Do While r.FieldCount = 0 AndAlso r.NextResult()
                               Loop
                               Dim n = r.FieldCount - If(located, 1, 0)
                               Fields.List.Clear()
                               Dim names = TSql.Names(conn.Session, sql, Enumerable.Range(0, n).Select(Function(i) r.GetName(i)).ToArray())
                               For i = 0 To n - 1
                                   Fields.List.Add(New Field(Me, i, names(i)))
                               Next
                               Do While r.Read()
                                   Dim row(r.FieldCount - 1) As Object
                                   r.GetValues(row)
                                   loaded.Add(row)
                               Loop
                           End Using
                       End Sub
            Try
                If located Then
                    Try
                        read(sql.Insert(table.Length, ", " & If(table.Groups(5).Success, table.Groups(5).Value, table.Groups(1).Value) & ".ctid::text "))
                    Catch ex As PostgresException
                        located = False
                    End Try
                End If
                If Not located Then read(sql)
            Catch ex As Exception
                Throw Err(ex)
            End Try
            rows = loaded
            counted = CursorType > CursorTypeEnum.adOpenForwardOnly OrElse CursorLocation = CursorLocationEnum.adUseClient
            pos = 0
            changed.Clear()
        End Sub

        Public Sub Close() Implements _Recordset.Close
            If rows Is Nothing Then Throw Closed()
            rows = Nothing
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(rows Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return If(counted, Opened.Count, -1)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean Implements _Recordset.EOF
            Get
                Return pos >= Opened.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                Return pos < 0 OrElse Opened.Count = 0
            End Get
        End Property

        Public Property AbsolutePosition As Integer
            Get
                Return If(BOF, -2, If(EOF, -3, pos + 1))
            End Get
            Set(value As Integer)
                Leave()
                If value < 1 OrElse value > Opened.Count Then Throw Err("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.")
                pos = value - 1
            End Set
        End Property

        Public Sub MoveFirst() Implements _Recordset.MoveFirst
            Opened()
            Leave()
            pos = 0
        End Sub

        Public Sub MoveLast()
            Leave()
            pos = Opened.Count - 1
        End Sub

        Public Sub MoveNext() Implements _Recordset.MoveNext
            Leave()
            If EOF Then Throw Err("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            pos += 1
        End Sub

        ''' <summary>
        ''' Stepping back is allowed whatever the cursor type, while ADO refuses MovePrevious on a
        ''' forward-only cursor.
        ''' </summary>
        Public Sub MovePrevious()
            Leave()
            If BOF Then Throw Err("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            pos -= 1
        End Sub

        Public Sub Move(NumRecords As Integer)
            Leave()
            If pos + NumRecords < -1 OrElse pos + NumRecords > Opened.Count Then Throw Err("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            pos += NumRecords
        End Sub

        ' writes the fields set since the last Update back into the row of the statement's first table,
        ' found by that table's primary key if the recordset holds it, else by where it was read (see Open),
        ' else by all the row's old values
        Public Sub Update()
            ' Takes none of the optional Fields and Values arguments of ADO's Update, so only
            ' values set beforehand through Field.Value are written.
            Dim row = Current()
            If changed.Count = 0 Then Return
            Dim table = Regex.Match(sql, "\bFROM\s+([\w.\[\]""]+)", RegexOptions.IgnoreCase)
            If Not table.Success Then Throw Err("Insufficient base table information for updating or refreshing.")
            Dim none As String = Nothing
            Dim name = TSql.Translate(table.Groups(1).Value, none)
            Try
                Dim keys As New List(Of String)
                Using c As New NpgsqlCommand("SELECT a.attname::text FROM pg_index i JOIN pg_attribute a ON a.attrelid = i.indrelid AND a.attnum = ANY(i.indkey) WHERE i.indisprimary AND i.indrelid = to_regclass(@p1)", conn.Session)
                    TSql.Bind(c, New Object() {name})
                    Using r = c.ExecuteReader()
                        Do While r.Read()
                            keys.Add(r.GetString(0))
                        Loop
                    End Using
                End Using
                Dim where = Fields.List.FindAll(Function(f) keys.Contains(f.Name.ToLowerInvariant()))
                Dim byKey = where.Count > 0 AndAlso where.Count = keys.Count
                If Not byKey Then where = If(located, New List(Of Field), Fields.List.FindAll(Function(f) Not TypeOf row(Fields.List.IndexOf(f)) Is Byte()))
                Dim values As New List(Of Object), sets As New List(Of String), conds As New List(Of String)
                For Each kv In changed
                    values.Add(kv.Value)
                    sets.Add(Quote(Fields.List(kv.Key).Name) & " = @p" & values.Count)
                Next
                For Each f In where
                    values.Add(row(Fields.List.IndexOf(f)))
                    conds.Add(Quote(f.Name) & " IS NOT DISTINCT FROM @p" & values.Count)
                Next
                If Not byKey AndAlso located Then
                    values.Add(row(row.Length - 1))
                    conds.Add("ctid = @p" & values.Count & "::tid")
                End If
                Using c As New NpgsqlCommand("UPDATE " & name & " SET " & String.Join(", ", sets) & " WHERE " & String.Join(" AND ", conds) & " RETURNING ctid::text", conn.Session)
                    TSql.Bind(c, values)
                    Dim moved = c.ExecuteScalar()
                    If moved Is Nothing AndAlso Not byKey AndAlso located Then Throw Err("Row cannot be located for updating. Some values may have been changed since it was last read.")
                    If located Then row(row.Length - 1) = moved
                End Using
            Catch ex As Exception
                Throw Err(ex)
            End Try
            For Each kv In changed
                row(kv.Key) = kv.Value
            Next
            changed.Clear()
        End Sub

        ' fields set on the current row and not yet saved
        Public ReadOnly Property EditMode As EditModeEnum
            Get
                Return If(changed.Count > 0, EditModeEnum.adEditInProgress, EditModeEnum.adEditNone)
            End Get
        End Property

        Public Sub CancelUpdate()
            changed.Clear()
        End Sub

        ' moving off a row saves the fields set on it, as ADO does
        Private Sub Leave()
            If changed.Count > 0 Then Update()
        End Sub

        Private Shared Function Quote(name As String) As String
            Return """" & name.ToLowerInvariant().Replace("""", """""") & """"
        End Function

        Private Function Opened() As List(Of Object())
            If rows Is Nothing Then Throw Closed()
            Return rows
        End Function

        ' the current row as read (its fields set since then are in changed)
        Private Function Current() As Object()
            If EOF OrElse BOF Then Throw Err("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Return rows(pos)
        End Function

        Friend Function Current(index As Integer) As Object
            Dim row = Current()
            Return If(changed.ContainsKey(index), changed(index), row(index))
        End Function

        Friend Sub Change(index As Integer, value As Object)
            Current()
            changed(index) = If(value, DBNull.Value)
        End Sub
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    ' binary streams only, as the program uses them: to and from files and Field values
    Public Class Stream
        Private data As MemoryStream

        ''' <summary>
        ''' Type is stored but never read, and it starts at 0. ADO's Stream starts as adTypeText and
        ''' handles strings in that mode, whereas this one reads and writes bytes whatever Type
        ''' holds.
        ''' </summary>
        Public Property Type As StreamTypeEnum

        Public Sub Open()
            If data IsNot Nothing Then Throw Err("Operation is not allowed when the object is open.")
            data = New MemoryStream()
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(data Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public Sub Close()
            Buffer().Dispose()
            data = Nothing
        End Sub

        ' Buffer: a byte array or a Field holding one
        Public Sub Write(Buffer As Object)
            If TypeOf Buffer Is Field Then Buffer = DirectCast(Buffer, Field).Value
            Dim bytes = TryCast(Buffer, Byte())
            If bytes Is Nothing Then Throw Err("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.")
            Me.Buffer().Write(bytes, 0, bytes.Length)
        End Sub

        Public Function Read(Optional NumBytes As Integer = -1) As Object
            Dim s = Buffer(), n = CInt(If(NumBytes < 0, s.Length - s.Position, Math.Min(NumBytes, s.Length - s.Position)))
            Dim bytes(n - 1) As Byte
            s.Read(bytes, 0, n)
            Return bytes
        End Function

        Public Sub SaveToFile(FileName As String, Optional Options As SaveOptionsEnum = 1)
            If Options <> SaveOptionsEnum.adSaveCreateOverWrite AndAlso File.Exists(FileName) Then Throw Err("Write to file failed.")
            Try
                File.WriteAllBytes(FileName, Buffer().ToArray())
            Catch ex As Exception
                Throw Err("Write to file failed.")
            End Try
        End Sub

        Public Sub LoadFromFile(FileName As String)
            Dim s = Buffer()
            Try
                Dim bytes = File.ReadAllBytes(FileName)
                s.SetLength(0)
                s.Write(bytes, 0, bytes.Length)
                s.Position = 0
            Catch ex As Exception
                Throw Err("File could not be opened.")
            End Try
        End Sub

        Private Function Buffer() As MemoryStream
            If data Is Nothing Then Throw Closed()
            Return data
        End Function
    End Class

End Namespace
