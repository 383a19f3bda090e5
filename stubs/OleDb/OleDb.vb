' Stand-in for System.Data.OleDb, whose Mono build throws "OleDb is not implemented" from its
' constructors. Compiled into MidaFen.exe, where these types win over the framework's. It hands the
' work on to Npgsql against the PostgreSQL database that stands in for the site's SQL Server, and
' turns the SQL Server forms that the program's SQL uses into PostgreSQL.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        VarChar = 200
    End Enum

    Public Class OleDbConnection
        Inherits DbConnection

        Private Inner As New NpgsqlConnection
        Private ConnectionText As String = ""

        ''' <summary>
        ''' Data Source, Initial Catalog, User ID and Password become Host, Database, Username and
        ''' Password; the other keys are ignored.
        ''' </summary>
        Public Overrides Property ConnectionString() As String
            Get
                Return ConnectionText
            End Get
            Set(ByVal value As String)
                ' System.Data.OleDb rejects a string with no Provider key; here Provider is never
                ' needed, and each kept value is trimmed, so Data Source= srv gives Host=srv.
                ConnectionText = value
                Dim Given As New DbConnectionStringBuilder With {.ConnectionString = value}
                Dim Target As New NpgsqlConnectionStringBuilder
                For Each Pair As String() In {New String() {"Data Source", "Host"}, New String() {"Initial Catalog", "Database"},
                                              New String() {"User ID", "Username"}, New String() {"Password", "Password"}}
                    If Given.ContainsKey(Pair(0)) Then Target(Pair(1)) = CStr(Given(Pair(0))).Trim
                Next
                Inner.ConnectionString = Target.ConnectionString
            End Set
        End Property

        Friend ReadOnly Property Server() As NpgsqlConnection
            Get
                Return Inner
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer)
            ParameterName = name
            OleDbType = dataType
            Me.Size = size
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection,
                       ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String,
                       ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size)
            Me.Direction = direction
            Me.IsNullable = isNullable
            SourceColumn = srcColumn
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        Public Property OleDbType() As OleDbType = OleDbType.VarChar
        Public Overrides Property DbType() As DbType = DbType.String
        Public Overrides Property Direction() As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable() As Boolean
        Public Overrides Property ParameterName() As String = ""
        Public Overrides Property Size() As Integer
        Public Overrides Property SourceColumn() As String = ""
        Public Overrides Property SourceColumnNullMapping() As Boolean
        Public Overrides Property SourceVersion() As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value() As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private Items As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            Items.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter With {.ParameterName = parameterName, .Value = value})
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return Items(index)
            End Get
            Set(ByVal value As OleDbParameter)
                Items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Return Items(IndexOf(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                Items(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return Items
            End Get
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            Items.Add(CType(value, OleDbParameter))
            Return Items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each Value As Object In values
                Add(Value)
            Next
        End Sub

        Public Overrides Sub Clear()
            Items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return Items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(Items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return Items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return Items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return Items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return Items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            Items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            Items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            Items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            Items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            Items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            Item(parameterName) = CType(value, OleDbParameter)
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private Params As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText() As String = ""
        Public Overrides Property CommandTimeout() As Integer = 30
        Public Overrides Property CommandType() As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible() As Boolean
        Public Overrides Property UpdatedRowSource() As UpdateRowSource
        Public Shadows Property Connection() As OleDbConnection
        ''' <summary>
        ''' System.Data.OleDb throws when a command runs on a connection with a pending transaction
        ''' and this is not set; here it is only stored, neither checked nor handed to the
        ''' NpgsqlCommand that ToNpgsql builds.
        ''' </summary>
        Protected Overrides Property DbTransaction() As DbTransaction

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return Params
            End Get
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return Params
            End Get
        End Property

        ''' <summary>
        ''' Runs the command; a procedure's result columns fill its Output parameters by name, and
        ''' its ReturnValue gets 0.
        ''' </summary>
        Public Overrides Function ExecuteNonQuery() As Integer
            ' System.Data.OleDb reads no rows here; this stub reads only the first row, so a
            ' procedure that returns several rows fills Output parameters from the first alone,
            ' and a parameter with no column of its name keeps its old Value.
            Using Reader As NpgsqlDataReader = ToNpgsql().ExecuteReader()
                If Reader.Read() Then
                    For Each Param As OleDbParameter In Params
                        If Param.Direction = ParameterDirection.ReturnValue Then
                            Param.Value = 0
                        ElseIf Param.Direction <> ParameterDirection.Input Then
                            For Column As Integer = 0 To Reader.FieldCount - 1
                                If String.Equals(Reader.GetName(Column), Param.ParameterName.TrimStart("@"c), StringComparison.OrdinalIgnoreCase) Then
                                    Param.Value = If(Param.OleDbType = OleDbType.VarChar, CObj(Convert.ToString(Reader(Column))), Reader(Column))
                                End If
                            Next
                        End If
                    Next
                End If
                Reader.Close()
                Return Reader.RecordsAffected
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return ToNpgsql().ExecuteScalar()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ToNpgsql().ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' An empty body: in System.Data.OleDb, Cancel asks the provider to stop the running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' An empty body: in System.Data.OleDb, Prepare makes a prepared form of the command at the
        ''' data source; here nothing is prepared, and each run builds a new NpgsqlCommand.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter
        End Function

        ''' <summary>
        ''' The PostgreSQL form of this command, with its Input parameters as positional values.
        ''' String values go untyped, so that the server converts them as a column or argument
        ''' wants.
        ''' </summary>
        Private Function ToNpgsql() As NpgsqlCommand
            Dim Command As New NpgsqlCommand(Translate(), Connection.Server) With {.CommandTimeout = CommandTimeout}
            For Each Param As OleDbParameter In Inputs()
                Dim Value As New NpgsqlParameter With {.Value = If(Param.Value, DBNull.Value)}
                If TypeOf Param.Value Is String Then Value.NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Unknown
                Command.Parameters.Add(Value)
            Next
            Return Command
        End Function

        Private Function Inputs() As List(Of OleDbParameter)
            Return Params.Cast(Of OleDbParameter).Where(Function(p) p.Direction = ParameterDirection.Input OrElse p.Direction = ParameterDirection.InputOutput).ToList
        End Function

        ''' <summary>
        ''' EXEC proc a, b and stored procedures become a call of the function of that name;
        ''' CONVERT(VARCHAR(n), x, 103) becomes dd/mm/yyyy text; outside string literals, ? markers
        ''' become $1, $2 ... and [names] become "names".
        ''' </summary>
        Private Function Translate() As String
            ' System.Data.OleDb passes CommandText to the provider as written; this stub rewrites
            ' it, e.g. EXEC proc ?, '[a]' gives group 2 proc and group 3 ?, '[a]', then SELECT *
            ' FROM proc($1, '[a]'), since the ? outside the quotes is numbered and the brackets
            ' inside them stay.
            Dim Sql As String = CommandText.Trim
            If CommandType = CommandType.StoredProcedure Then
                Sql = "SELECT * FROM " & Sql.Trim("["c, "]"c) & "(" & String.Join(",", Inputs().Select(Function(p) "?")) & ")"
            Else
                Dim Exec As Match = Regex.Match(Sql, "^EXEC(UTE)?\s+\[?(\w+)\]?\s*(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If Exec.Success Then Sql = "SELECT * FROM " & Exec.Groups(2).Value & "(" & Exec.Groups(3).Value & ")"
            End If
            Sql = Regex.Replace(Sql, "CONVERT\s*\(\s*VARCHAR\s*\(\s*\d+\s*\)\s*,\s*([^,()]+?)\s*,\s*103\s*\)", "to_char($1, 'DD/MM/YYYY')", RegexOptions.IgnoreCase)

            Dim Result As New Text.StringBuilder
            Dim Quoted As Boolean = False
            Dim Position As Integer = 0
            For Each C As Char In Sql
                If C = "'"c Then Quoted = Not Quoted
                If Quoted Or C = "'"c Then
                    Result.Append(C)
                ElseIf C = "?"c Then
                    Position += 1
                    Result.Append("$" & Position)
                ElseIf C = "["c Or C = "]"c Then
                    Result.Append(""""c)
                Else
                    Result.Append(C)
                End If
            Next
            Return Result.ToString
        End Function
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Shadows Property SelectCommand() As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        ''' <summary>
        ''' Reads all the rows first and closes a connection it opened before they load into the
        ''' DataSet, so that a handler that runs as they load (MenuGrid's CurrentCellChanged under
        ''' Mono) may use the same connection.
        ''' </summary>
        Public Overrides Function Fill(ByVal dataSet As DataSet) As Integer
            Dim Rows As New DataTable
            Dim WasClosed As Boolean = SelectCommand.Connection.State = ConnectionState.Closed
            If WasClosed Then SelectCommand.Connection.Open()
            Try
                Using Reader As DbDataReader = SelectCommand.ExecuteReader()
                    Rows.Load(Reader)
                End Using
            Finally
                If WasClosed Then SelectCommand.Connection.Close()
            End Try
            Return Fill(dataSet, "Table", Rows.CreateDataReader(), 0, 0)
        End Function
    End Class

End Namespace
