' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb), handing on to SQLite through
' Mono.Data.Sqlite: the .mdb named by "Data Source" is a SQLite database file; the Jet database
' password is ignored. Compiled into the program, these types take the place of Mono's OleDb.
' Only what the program uses is here; the SQL is translated by JetSql (JetSql.vb).
Option Strict On
Option Explicit On
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

  <Serializable>
  Public NotInheritable Class OleDbException
    Inherits DbException
    Friend Sub New(message As String, Optional inner As Exception = Nothing)
      MyBase.New(message, inner)
      ' Every error from this stub carries E_FAIL and has no Errors collection, whereas the real
      ' OleDbException takes its HResult and a list of OleDbError entries from the provider.
      HResult = &H80004005 ' E_FAIL, as Jet reports
    End Sub

    ' SQLite's error as Jet would word it.
    Private Shared ReadOnly Map As String() = {
      "^no such table: (?:\w+\.)?(.*)$", "The Microsoft Jet database engine cannot find the input table or query '$1'.",
      "^no such column: ", "No value given for one or more required parameters.",
      "^table (\S+) has no column named (.*)$", "The INSERT INTO statement contains the following unknown field name: '$2'.",
      "^table (\S+) already exists", "Table '$1' already exists.",
      "^CHECK constraint failed", "Data type mismatch in criteria expression.",
      "^datatype mismatch", "Data type mismatch in criteria expression.",
      "^NOT NULL constraint failed: (.*)$", "The field '$1' cannot contain a Null value because the Required property for this field is set to True.",
      "^UNIQUE constraint failed", "The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship.",
      "^database is locked", "Could not update; currently locked.",
      "syntax error", "Syntax error in SQL statement ($0)."}

    Friend Shared Function From(ex As Exception) As Exception
      If Not TypeOf ex Is SqliteException Then Return ex
      Dim m As String = ex.Message, nl As Integer = m.IndexOf(ChrW(10))
      If nl >= 0 Then m = m.Substring(nl + 1).Trim()
      For i As Integer = 0 To Map.Length - 1 Step 2
        Dim g As Match = Regex.Match(m, Map(i))
        If g.Success Then Return New OleDbException(g.Result(Map(i + 1)), ex)
      Next
      Return New OleDbException(m, ex)
    End Function
  End Class

  Public NotInheritable Class OleDbSchemaGuid
    Public Shared ReadOnly Columns As New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
  End Class

  Public NotInheritable Class OleDbConnection
    Inherits DbConnection
    Private _cs As String = ""
    Private _sq As SqliteConnection
    Friend ReadOnly Readers As New List(Of OleDbDataReader)

    Public Sub New()
    End Sub
    Public Sub New(connectionString As String)
      _cs = If(connectionString, "")
    End Sub

    Public Overrides Property ConnectionString As String
      Get
        Return _cs
      End Get
      Set(value As String)
        ' Any text is accepted here without parsing, and the Provider keyword is never read; the
        ' real setter throws ArgumentException for malformed text, while a malformed string here
        ' only makes Prop return an empty string later.
        _cs = If(value, "")
      End Set
    End Property
    Public Overrides ReadOnly Property Database As String
      Get
        Return ""
      End Get
    End Property
    Public Overrides ReadOnly Property DataSource As String
      Get
        Return Prop("Data Source")
      End Get
    End Property
    Public Overrides ReadOnly Property ServerVersion As String
      Get
        ' A fixed string, returned even while the connection is closed; the real OleDbConnection
        ' reports the provider's version and throws InvalidOperationException when closed.
        Return "04.00.0000"
      End Get
    End Property
    Public Overrides ReadOnly Property State As ConnectionState
      Get
        Return If(_sq Is Nothing, ConnectionState.Closed, ConnectionState.Open)
      End Get
    End Property

    Private Function Prop(key As String) As String
      Dim b As New DbConnectionStringBuilder(), v As Object = Nothing
      Try
        b.ConnectionString = _cs
      Catch ex As ArgumentException
        Return ""
      End Try
      Return If(b.TryGetValue(key, v), Convert.ToString(v), "")
    End Function

    ' The SQLite connection of an open connection (used by the commands).
    Friend ReadOnly Property Sqlite As SqliteConnection
      Get
        If _sq Is Nothing Then Throw New InvalidOperationException("The connection's current state is Closed.")
        Return _sq
      End Get
    End Property

    Public Overrides Sub Open()
      If _sq IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is Open.")
      If _cs.Trim() = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
      Dim src As String = Prop("Data Source"), path As String = Resolve(src)
      If path Is Nothing Then Throw New OleDbException("Could not find file '" & src & "'.")
      ' The real Jet provider opens Excel workbooks through Extended Properties, while here any
      ' Excel setting is refused as if the file had the wrong format.
      If Prop("Extended Properties").IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0 Then Throw New OleDbException("External table is not in the expected format.")
      ' Mono.Data.Sqlite reads "," and ";" as separators, even inside a quoted path.
      If path.IndexOfAny({","c, ";"c}) >= 0 Then Throw New OleDbException("The Microsoft Jet database engine cannot open the file '" & src & "'.  (A path with "","" or "";"" cannot be opened here.)")
      Dim c As New SqliteConnection("Data Source=" & path & ";Version=3;FailIfMissing=True")
      Try
        c.Open()
        Using k As SqliteCommand = c.CreateCommand()
          k.CommandText = "SELECT count(*) FROM sqlite_master"
          k.ExecuteScalar()
        End Using
      Catch ex As Exception
        c.Dispose()
        If ex.Message.Contains("not a database") Then Throw New OleDbException("Unrecognized database format '" & src & "'.", ex)
        Throw New OleDbException("The Microsoft Jet database engine cannot open the file '" & src & "'.  It is already opened exclusively by another user, or you need permission to view its data.", ex)
      End Try
      _sq = c
    End Sub

    Public Overrides Sub Close()
      If _sq Is Nothing Then Return
      For Each r As OleDbDataReader In Readers.ToArray()
        r.Close()
      Next
      _sq.Dispose()
      _sq = Nothing
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
      If disposing Then Close()
      MyBase.Dispose(disposing)
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
      Throw New NotSupportedException()
    End Sub
    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
      ' Every BeginTransaction fails here, whereas the real OleDbConnection starts an
      ' OleDbTransaction.
      Throw New NotSupportedException("Transactions are not supported by this OleDb stand-in.")
    End Function
    Protected Overrides Function CreateDbCommand() As DbCommand
      Return New OleDbCommand("", Me)
    End Function

    ' Windows path -> this machine: "\" becomes "/", a drive letter is dropped, and each part
    ' is matched without regard to case. Nothing when the file does not exist.
    Friend Shared Function Resolve(src As String) As String
      Dim p As String = src.Trim().Replace("\"c, "/"c)
      If p.Length >= 2 AndAlso p(1) = ":"c AndAlso Char.IsLetter(p(0)) Then p = p.Substring(2)
      If p = "" Then Return Nothing
      Dim cur As String = If(p.StartsWith("/"), "/", Directory.GetCurrentDirectory())
      For Each part As String In p.Split("/"c)
        If part = "" OrElse part = "." Then Continue For
        If part = ".." Then
          cur = If(Path.GetDirectoryName(cur), "/")
          Continue For
        End If
        Dim hit As String = Nothing
        Try
          For Each e As String In Directory.GetFileSystemEntries(cur)
            Dim n As String = Path.GetFileName(e)
            If n = part Then hit = n : Exit For
            If hit Is Nothing AndAlso String.Equals(n, part, StringComparison.OrdinalIgnoreCase) Then hit = n
          Next
        Catch ex As Exception
          Return Nothing
        End Try
        If hit Is Nothing Then Return Nothing
        cur = Path.Combine(cur, hit)
      Next
      Return If(File.Exists(cur), cur, Nothing)
    End Function

    ' OleDbSchemaGuid.Columns only: a row per column (TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION,
    ' IS_NULLABLE, DATA_TYPE as an OleDbType number ...); restrictions {catalog, schema, table, column}.
    Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
      Dim sq As SqliteConnection = Sqlite
      ' Any other schema GUID throws ArgumentException here, while the real method also answers
      ' Tables, Indexes and the other OleDbSchemaGuid rowsets.
      If Not schema.Equals(OleDbSchemaGuid.Columns) Then Throw New ArgumentException("The OleDb schema " & schema.ToString() & " is not supported by this stand-in.")
      Dim dt As New DataTable("Columns")
      For Each n As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "COLUMN_NAME", "ORDINAL_POSITION", "COLUMN_HASDEFAULT", "COLUMN_DEFAULT", "IS_NULLABLE", "DATA_TYPE", "CHARACTER_MAXIMUM_LENGTH"}
        dt.Columns.Add(n, If(n.StartsWith("ORD") OrElse n.StartsWith("CHAR"), GetType(Long), If(n = "DATA_TYPE", GetType(Integer), If(n.StartsWith("IS_") OrElse n.EndsWith("HASDEFAULT"), GetType(Boolean), GetType(String)))))
      Next
      Dim want As Func(Of Integer, String, Boolean) = Function(i, v) restrictions Is Nothing OrElse restrictions.Length <= i OrElse restrictions(i) Is Nothing OrElse
        Convert.IsDBNull(restrictions(i)) OrElse String.Equals(Convert.ToString(restrictions(i)), v, StringComparison.OrdinalIgnoreCase)
      Using k As SqliteCommand = sq.CreateCommand()
        ' one row per column: table, cid, name, type, notnull, dflt_value, pk
        k.CommandText = "SELECT m.name, p.cid, p.name, p.type, p.""notnull"", p.dflt_value, p.pk FROM sqlite_master m, pragma_table_info(m.name) p " &
          "WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite%' ORDER BY m.name, p.cid"
        Using r As SqliteDataReader = k.ExecuteReader()
          While r.Read()
            Dim v(6) As Object
            r.GetValues(v)
            Dim tn As String = Convert.ToString(v(0)), cn As String = Convert.ToString(v(2)), ty As String = Convert.ToString(v(3)).ToLowerInvariant()
            If Not want(2, tn) OrElse Not want(3, cn) Then Continue While
            Dim len As Match = Regex.Match(ty, "\((\d+)"), code As Integer = OleType(ty)
            dt.Rows.Add(DBNull.Value, DBNull.Value, tn, cn, Convert.ToInt64(v(1)) + 1, Not Convert.IsDBNull(v(5)), If(Convert.IsDBNull(v(5)), DBNull.Value, CObj(Convert.ToString(v(5)))),
                        Convert.ToInt64(v(4)) = 0 AndAlso Convert.ToInt64(v(6)) = 0, code, If(code <> 130, DBNull.Value, CObj(If(len.Success, CLng(len.Groups(1).Value), 0L))))
          End While
        End Using
      End Using
      Return dt
    End Function

    ' OleDbType number for a declared SQLite type.
    Private Shared Function OleType(ty As String) As Integer
      Dim pairs As String() = {"^integer|^int\b|^int\(", "3", "^smallint", "2", "^tinyint", "17", "^bigint", "20", "^(double|float|real)", "5",
        "^(bit|bool)", "11", "^(datetime|date|time)", "7", "^(currency|money)", "6", "^(numeric|decimal)", "131", "^(blob|image|binary)", "128"}
      For i As Integer = 0 To pairs.Length - 1 Step 2
        If Regex.IsMatch(ty, pairs(i)) Then Return CInt(pairs(i + 1))
      Next
      Return 130 ' WChar
    End Function
  End Class

  Public NotInheritable Class OleDbCommand
    Inherits DbCommand
    Private _conn As OleDbConnection
    Private ReadOnly _params As New OleDbParameterCollection()

    Public Sub New()
    End Sub
    Public Sub New(cmdText As String)
      CommandText = cmdText
    End Sub
    Public Sub New(cmdText As String, connection As OleDbConnection)
      CommandText = cmdText
      _conn = connection
    End Sub

    Public Overrides Property CommandText As String = ""
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean = True
    Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
    Protected Overrides Property DbTransaction As DbTransaction
    Public Shadows Property Connection As OleDbConnection
      Get
        Return _conn
      End Get
      Set(value As OleDbConnection)
        _conn = value
      End Set
    End Property
    Protected Overrides Property DbConnection As DbConnection
      Get
        Return _conn
      End Get
      Set(value As DbConnection)
        _conn = DirectCast(value, OleDbConnection)
      End Set
    End Property
    Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
      Get
        Return _params
      End Get
    End Property
    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
      Get
        Return _params
      End Get
    End Property

    ''' <summary>
    ''' Empty, so nothing is ever cancelled; the real command asks the provider to stop a running
    ''' command.
    ''' </summary>
    Public Overrides Sub Cancel()
    End Sub
    ''' <summary>
    ''' Empty, so nothing is prepared and no state is checked, unlike the real command, which
    ''' validates its connection first.
    ''' </summary>
    Public Overrides Sub Prepare()
    End Sub
    Protected Overrides Function CreateDbParameter() As DbParameter
      Return New OleDbParameter()
    End Function

    ' Translates CommandText and binds the parameters by position.
    Private Function Bind(what As String, ByRef t As JetSql) As SqliteCommand
      If _conn Is Nothing Then Throw New InvalidOperationException(what & ": Connection property has not been initialized.")
      If _conn.State <> ConnectionState.Open Then Throw New InvalidOperationException(what & " requires an open and available Connection. The connection's current state is Closed.")
      ' CommandType is never read, so text set with CommandType.StoredProcedure or TableDirect
      ' runs as plain SQL here; the real command builds a procedure call or a whole-table query
      ' from it.
      t = JetSql.Translate(CommandText)
      If t.AddTable IsNot Nothing Then
        Dim columnCount As Long, found As Long
        Using k As SqliteCommand = _conn.Sqlite.CreateCommand()
          k.CommandText = "SELECT count(*), count(CASE WHEN name = @c COLLATE NOCASE THEN 1 END) FROM pragma_table_info(@t)"
          k.Parameters.AddWithValue("@c", t.AddColumn)
          k.Parameters.AddWithValue("@t", t.AddTable)
          Using r As SqliteDataReader = k.ExecuteReader()
            r.Read() : columnCount = r.GetInt64(0) : found = r.GetInt64(1)
          End Using
        End Using
        If columnCount = 0 Then Throw New OleDbException("The Microsoft Jet database engine cannot find the input table or query '" & t.AddTable & "'.")
        If found > 0 AndAlso Not t.Alter Then Throw New OleDbException("Field '" & t.AddColumn & "' already exists in table '" & t.AddTable & "'.")
        If found = 0 AndAlso t.Alter Then Throw New OleDbException("Item not found in this collection.")
      End If
      If t.ParamCount > _params.Count Then Throw New OleDbException("No value given for one or more required parameters.")
      Dim c As SqliteCommand = _conn.Sqlite.CreateCommand()
      c.CommandText = t.Sql
      c.CommandTimeout = CommandTimeout
      For i As Integer = 0 To t.ParamCount - 1
        Dim p As OleDbParameter = _params(i)
        If p.Value Is Nothing Then
          c.Dispose()
          Throw New OleDbException("Parameter " & If(p.ParameterName = "" OrElse p.ParameterName = "?", "?_" & (i + 1), p.ParameterName) & " has no default value.")
        End If
        c.Parameters.AddWithValue("@p" & i, p.Value)
      Next
      Return c
    End Function

    ' A COUNTER IDENTITY(seed, inc) starts at seed.
    Private Sub Seed(t As JetSql)
      If t.Table Is Nothing OrElse Not t.Counter OrElse t.Seed = 1 Then Return
      Using k As SqliteCommand = _conn.Sqlite.CreateCommand()
        k.CommandText = "INSERT INTO sqlite_sequence (name, seq) VALUES (@n, @s)"
        k.Parameters.AddWithValue("@n", t.Table)
        k.Parameters.AddWithValue("@s", t.Seed - 1)
        k.ExecuteNonQuery()
      End Using
    End Sub

    ' ALTER COLUMN and ADD COLUMN ... COUNTER, as Jet runs them: the table is made anew with that
    ' column and its rows are copied in their order (so a new counter numbers them 1, 2, ... and
    ' an altered column holds each value in its new type), then it takes the old table's place.
    Private Function Rebuild(t As JetSql) As Integer
      Dim name As String = "", create As String = "", cols As New List(Of String)
      Using k As SqliteCommand = _conn.Sqlite.CreateCommand()
        k.CommandText = "SELECT m.name, m.sql, p.name FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name = @t COLLATE NOCASE"
        k.Parameters.AddWithValue("@t", t.AddTable)
        Using r As SqliteDataReader = k.ExecuteReader()
          While r.Read()
            name = """" & r.GetString(0).Replace("""", """""") & """" : create = r.GetString(1)
            cols.Add("""" & r.GetString(2).Replace("""", """""") & """")
          End While
        End Using
      End Using
      Dim tmp As String = """~" & name.Substring(1), list As String = String.Join(", ", cols)
      Using k As SqliteCommand = _conn.Sqlite.CreateCommand()
        k.CommandText = "SAVEPOINT rebuild; " & t.Recreate(create, tmp) & "; INSERT INTO " & tmp & " (" & list & ") SELECT " & list & " FROM " & name &
          " ORDER BY rowid; DROP TABLE " & name & "; ALTER TABLE " & tmp & " RENAME TO " & name & "; RELEASE rebuild"
        Try
          k.ExecuteNonQuery()
        Catch
          k.CommandText = "ROLLBACK TO rebuild; RELEASE rebuild"
          k.ExecuteNonQuery()
          Throw
        End Try
      End Using
      Return 0
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
      Dim t As JetSql = Nothing
      Using c As SqliteCommand = Bind("ExecuteNonQuery", t)
        Try
          If t.Rebuild IsNot Nothing Then Return Rebuild(t)
          Dim n As Integer = c.ExecuteNonQuery()
          Seed(t)
          Return n
        Catch ex As SqliteException
          Throw OleDbException.From(ex)
        End Try
      End Using
    End Function

    Public Overrides Function ExecuteScalar() As Object
      Using r As OleDbDataReader = Run("ExecuteScalar")
        If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
        Return Nothing
      End Using
    End Function

    Public Shadows Function ExecuteReader() As OleDbDataReader
      Return Run("ExecuteReader")
    End Function
    ''' <summary>
    ''' The behavior flags are ignored, so CloseConnection, SingleRow and the rest have no effect
    ''' here, unlike the real command.
    ''' </summary>
    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
      Return Run("ExecuteReader")
    End Function

    Private Function Run(what As String) As OleDbDataReader
      Dim t As JetSql = Nothing, c As SqliteCommand = Bind(what, t)
      Try
        Dim r As New OleDbDataReader(c, c.ExecuteReader(), _conn)
        Seed(t)
        Return r
      Catch ex As SqliteException
        c.Dispose()
        Throw OleDbException.From(ex)
      End Try
    End Function
  End Class

  Public NotInheritable Class OleDbDataReader
    Inherits DbDataReader
    Private ReadOnly _cmd As SqliteCommand, _r As SqliteDataReader, _conn As OleDbConnection

    Friend Sub New(cmd As SqliteCommand, r As SqliteDataReader, conn As OleDbConnection)
      _cmd = cmd : _r = r : _conn = conn
      conn.Readers.Add(Me)
    End Sub

    Public Overrides Function Read() As Boolean
      Try
        Return _r.Read()
      Catch ex As SqliteException
        Throw OleDbException.From(ex)
      End Try
    End Function
    Public Overrides Function NextResult() As Boolean
      Return _r.NextResult()
    End Function
    Public Overrides Sub Close()
      If _r.IsClosed Then Return
      _r.Close()
      _cmd.Dispose()
      _conn.Readers.Remove(Me)
    End Sub
    Protected Overrides Sub Dispose(disposing As Boolean)
      If disposing Then Close()
      MyBase.Dispose(disposing)
    End Sub

    Public Overrides ReadOnly Property Depth As Integer
      Get
        Return 0
      End Get
    End Property
    Public Overrides ReadOnly Property FieldCount As Integer
      Get
        Return _r.FieldCount
      End Get
    End Property
    Public Overrides ReadOnly Property HasRows As Boolean
      Get
        Return _r.HasRows
      End Get
    End Property
    Public Overrides ReadOnly Property IsClosed As Boolean
      Get
        Return _r.IsClosed
      End Get
    End Property
    Public Overrides ReadOnly Property RecordsAffected As Integer
      Get
        Return _r.RecordsAffected
      End Get
    End Property
    Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
      Get
        Return GetValue(ordinal)
      End Get
    End Property
    Default Public Overrides ReadOnly Property Item(name As String) As Object
      Get
        Return GetValue(GetOrdinal(name))
      End Get
    End Property

    Public Overrides Function GetName(ordinal As Integer) As String
      Return _r.GetName(ordinal)
    End Function
    Public Overrides Function GetOrdinal(name As String) As Integer
      For i As Integer = 0 To _r.FieldCount - 1
        If String.Equals(_r.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
      Next
      Throw New IndexOutOfRangeException(name)
    End Function
    Public Overrides Function GetDataTypeName(ordinal As Integer) As String
      Return _r.GetDataTypeName(ordinal)
    End Function

    ' Jet's Long (counters, int, whole-number results) is Int32.
    Public Overrides Function GetFieldType(ordinal As Integer) As Type
      Dim t As Type = _r.GetFieldType(ordinal)
      Return If(t Is GetType(Long), GetType(Integer), t)
    End Function
    Public Overrides Function GetValue(ordinal As Integer) As Object
      Dim v As Object = _r.GetValue(ordinal)
      If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
      Return v
    End Function
    Public Overrides Function GetValues(values As Object()) As Integer
      Dim n As Integer = Math.Min(values.Length, _r.FieldCount)
      For i As Integer = 0 To n - 1
        values(i) = GetValue(i)
      Next
      Return n
    End Function
    Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
      Return _r.IsDBNull(ordinal)
    End Function
    Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
      Return Convert.ToBoolean(GetValue(ordinal))
    End Function
    Public Overrides Function GetByte(ordinal As Integer) As Byte
      Return Convert.ToByte(GetValue(ordinal))
    End Function
    Public Overrides Function GetChar(ordinal As Integer) As Char
      Return Convert.ToChar(GetValue(ordinal))
    End Function
    Public Overrides Function GetDateTime(ordinal As Integer) As Date
      Return Convert.ToDateTime(GetValue(ordinal))
    End Function
    Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
      Return Convert.ToDecimal(GetValue(ordinal))
    End Function
    Public Overrides Function GetDouble(ordinal As Integer) As Double
      Return Convert.ToDouble(GetValue(ordinal))
    End Function
    Public Overrides Function GetFloat(ordinal As Integer) As Single
      Return Convert.ToSingle(GetValue(ordinal))
    End Function
    Public Overrides Function GetGuid(ordinal As Integer) As Guid
      Return _r.GetGuid(ordinal)
    End Function
    Public Overrides Function GetInt16(ordinal As Integer) As Short
      Return Convert.ToInt16(GetValue(ordinal))
    End Function
    Public Overrides Function GetInt32(ordinal As Integer) As Integer
      Return Convert.ToInt32(GetValue(ordinal))
    End Function
    Public Overrides Function GetInt64(ordinal As Integer) As Long
      Return Convert.ToInt64(GetValue(ordinal))
    End Function
    Public Overrides Function GetString(ordinal As Integer) As String
      Return DirectCast(GetValue(ordinal), String)
    End Function
    Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
      Return _r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function
    Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
      Return _r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function
    Public Overrides Function GetSchemaTable() As DataTable
      Return _r.GetSchemaTable()
    End Function
    Public Overrides Function GetEnumerator() As IEnumerator
      Return New DbEnumerator(Me)
    End Function
  End Class

  Public NotInheritable Class OleDbDataAdapter
    Inherits DbDataAdapter
    Public Sub New()
    End Sub
    Public Sub New(selectCommand As OleDbCommand)
      MyBase.SelectCommand = selectCommand
    End Sub
    Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
      Me.New(New OleDbCommand(selectCommandText, selectConnection))
    End Sub
    Public Sub New(selectCommandText As String, selectConnectionString As String)
      Me.New(New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString)))
    End Sub
    Public Shadows Property SelectCommand As OleDbCommand
      Get
        Return DirectCast(MyBase.SelectCommand, OleDbCommand)
      End Get
      Set(value As OleDbCommand)
        MyBase.SelectCommand = value
      End Set
    End Property
  End Class

  Public NotInheritable Class OleDbParameter
    Inherits DbParameter
    Public Sub New()
    End Sub
    Public Sub New(name As String, value As Object)
      ParameterName = name
      Me.Value = value
    End Sub
    Public Overrides Property DbType As DbType = DbType.Object
    Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
    Public Overrides Property IsNullable As Boolean
    Public Overrides Property ParameterName As String = ""
    Public Overrides Property Size As Integer
    Public Overrides Property SourceColumn As String = ""
    Public Overrides Property SourceColumnNullMapping As Boolean
    Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
    Public Overrides Property Value As Object
    Public Overrides Sub ResetDbType()
      DbType = DbType.Object
    End Sub
  End Class

  ' Parameters are bound by position (Jet ignores their names); names may repeat.
  Public NotInheritable Class OleDbParameterCollection
    Inherits DbParameterCollection
    Private ReadOnly L As New List(Of OleDbParameter)

    Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
      Return Add(New OleDbParameter(parameterName, value))
    End Function
    Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
      L.Add(value)
      Return value
    End Function
    Default Public Shadows Property Item(index As Integer) As OleDbParameter
      Get
        Return L(index)
      End Get
      Set(value As OleDbParameter)
        L(index) = value
      End Set
    End Property

    Public Overrides ReadOnly Property Count As Integer
      Get
        Return L.Count
      End Get
    End Property
    Public Overrides ReadOnly Property SyncRoot As Object
      Get
        Return L
      End Get
    End Property
    Public Overrides ReadOnly Property IsFixedSize As Boolean
      Get
        Return False
      End Get
    End Property
    Public Overrides ReadOnly Property IsReadOnly As Boolean
      Get
        Return False
      End Get
    End Property
    Public Overrides ReadOnly Property IsSynchronized As Boolean
      Get
        Return False
      End Get
    End Property
    Public Overrides Function Add(value As Object) As Integer
      ' A null is stored without complaint, and so is a parameter that already belongs to another
      ' collection; the real collection throws ArgumentNullException and ArgumentException for
      ' these.
      L.Add(DirectCast(value, OleDbParameter))
      Return L.Count - 1
    End Function
    Public Overrides Sub AddRange(values As Array)
      For Each v As Object In values
        Add(v)
      Next
    End Sub
    Public Overrides Sub Clear()
      L.Clear()
    End Sub
    Public Overrides Function Contains(value As Object) As Boolean
      Return L.Contains(TryCast(value, OleDbParameter))
    End Function
    Public Overrides Function Contains(value As String) As Boolean
      Return IndexOf(value) >= 0
    End Function
    Public Overrides Sub CopyTo(array As Array, index As Integer)
      DirectCast(L, ICollection).CopyTo(array, index)
    End Sub
    Public Overrides Function GetEnumerator() As IEnumerator
      Return L.GetEnumerator()
    End Function
    Protected Overrides Function GetParameter(index As Integer) As DbParameter
      Return L(index)
    End Function
    Protected Overrides Function GetParameter(parameterName As String) As DbParameter
      ' For a missing name IndexOf gives -1, so the list indexer throws
      ' ArgumentOutOfRangeException; the real collection throws IndexOutOfRangeException naming
      ' the parameter.
      Return L(IndexOf(parameterName))
    End Function
    Public Overrides Function IndexOf(value As Object) As Integer
      Return L.IndexOf(TryCast(value, OleDbParameter))
    End Function
    Public Overrides Function IndexOf(parameterName As String) As Integer
      Return L.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
    End Function
    Public Overrides Sub Insert(index As Integer, value As Object)
      L.Insert(index, DirectCast(value, OleDbParameter))
    End Sub
    Public Overrides Sub Remove(value As Object)
      ' A parameter that is not in the list is silently ignored here, whereas the real Remove
      ' throws ArgumentException.
      L.Remove(DirectCast(value, OleDbParameter))
    End Sub
    Public Overrides Sub RemoveAt(index As Integer)
      L.RemoveAt(index)
    End Sub
    Public Overrides Sub RemoveAt(parameterName As String)
      ' A missing name fails through index -1 with ArgumentOutOfRangeException here, not the
      ' IndexOutOfRangeException that the real collection throws.
      L.RemoveAt(IndexOf(parameterName))
    End Sub
    Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
      L(index) = DirectCast(value, OleDbParameter)
    End Sub
    Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
      ' A missing name fails through index -1 with ArgumentOutOfRangeException here, not the
      ' IndexOutOfRangeException that the real collection throws.
      L(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
    End Sub
  End Class
End Namespace
