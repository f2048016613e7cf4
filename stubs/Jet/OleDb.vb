' Stand-in for the Jet OLE DB provider (System.Data.OleDb with Provider=Microsoft.Jet.OLEDB.4.0),
' which Mono does not implement. The types keep a Jet file's data in a SQLite file at the path that
' "Data Source=" names (Mono.Data.Sqlite over libsqlite3) and run the program's Jet SQL through
' JetSql.Translate. Only the members the program calls; global namespace, so the program's
' unqualified OleDbConnection etc. bind here before its Imports System.Data.OleDb.
Imports System.Data.Common
Imports Mono.Data.Sqlite

''' <summary>
''' Each type wraps a Mono.Data.Sqlite object. The connection owns one SqliteConnection. Each
''' command keeps its own SqliteCommand and binds it to that connection, its transaction and its
''' translated text only when it executes. Parameters added through the collection land on that
''' inner command. The adapter passes each row update to the command builder registered on it.
''' </summary>
Public Class OleDbConnection
    Inherits DbConnection
    Friend ReadOnly Inner As New SqliteConnection()
    Private strConnectionString As String = ""

    Shared Sub New()
        JetSql.RegisterFunctions()
    End Sub

    Public Sub New()
    End Sub

    Public Sub New(connectionString As String)
        Me.ConnectionString = connectionString
    End Sub

    ' Jet refuses a file that is not there, so the SQLite file is never created by opening it.
    Public Overrides Property ConnectionString As String
        Get
            Return strConnectionString
        End Get
        Set(value As String)
            strConnectionString = value
            Dim b As New DbConnectionStringBuilder() With {.ConnectionString = value}
            Inner.ConnectionString = New SqliteConnectionStringBuilder() With {.DataSource = JetSql.FilePath(CStr(b("Data Source"))), .FailIfMissing = True}.ConnectionString
        End Set
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Inner.DataSource
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return Inner.ServerVersion
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Inner.State
        End Get
    End Property

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Open()
        Try
            Inner.Open()
        Catch ex As SqliteException
            Throw New OleDbException(ex.Message, ex)
        End Try
    End Sub

    Public Overrides Sub Close()
        Inner.Close()
    End Sub

    Public Shadows Function CreateCommand() As OleDbCommand
        Return New OleDbCommand() With {.Connection = Me}
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return CreateCommand()
    End Function

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return Inner.BeginTransaction(isolationLevel)
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class OleDbCommand
    Inherits DbCommand
    Private ReadOnly inner As New SqliteCommand()
    Private conn As OleDbConnection
    Private strCommandText As String = ""

    Public Overrides Property CommandText As String
        Get
            Return strCommandText
        End Get
        Set(value As String)
            strCommandText = value
        End Set
    End Property

    Public Overrides Property CommandTimeout As Integer
        Get
            Return inner.CommandTimeout
        End Get
        Set(value As Integer)
            inner.CommandTimeout = value
        End Set
    End Property

    Public Overrides Property CommandType As CommandType
        Get
            ' This stub always reports Text and drops any value set, unlike OleDbCommand, which
            ' keeps StoredProcedure and TableDirect.
            Return CommandType.Text
        End Get
        Set(value As CommandType)
        End Set
    End Property

    Public Overrides Property DesignTimeVisible As Boolean

    Public Overrides Property UpdatedRowSource As UpdateRowSource
        Get
            Return inner.UpdatedRowSource
        End Get
        Set(value As UpdateRowSource)
            inner.UpdatedRowSource = value
        End Set
    End Property

    ''' <summary>Jet binds ? markers by position; the names given are not matched.</summary>
    Public Shadows ReadOnly Property Parameters As New OleDbParameterCollection(Me)

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return conn
        End Get
        Set(value As DbConnection)
            conn = CType(value, OleDbConnection)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return inner.Parameters
        End Get
    End Property

    Protected Overrides Property DbTransaction As DbTransaction

    Public Overrides Sub Cancel()
        inner.Cancel()
    End Sub

    ''' <summary>
    ''' This stub does nothing here, whereas OleDbCommand.Prepare has the provider prepare the
    ''' statement.
    ''' </summary>
    Public Overrides Sub Prepare()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return inner.CreateParameter()
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return Run(Function() inner.ExecuteReader(behavior))
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Return Run(Function() inner.ExecuteNonQuery())
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Return Run(Function() inner.ExecuteScalar())
    End Function

    ' Every statement goes through the Jet-to-SQLite translation; SQLite errors surface as OleDbException.
    Private Function Run(Of T)(execute As Func(Of T)) As T
        Try
            inner.Connection = conn.Inner
            inner.Transaction = CType(DbTransaction, SqliteTransaction)
            inner.CommandText = JetSql.Translate(strCommandText, conn.Inner)
            Return execute()
        Catch ex As SqliteException
            Throw New OleDbException(ex.Message, ex)
        End Try
    End Function
End Class

Public Class OleDbParameterCollection
    Private ReadOnly cmd As DbCommand

    Friend Sub New(cmd As DbCommand)
        Me.cmd = cmd
    End Sub

    ''' <summary>
    ''' This stub never puts the name on the parameter, unlike
    ''' OleDbParameterCollection.AddWithValue, which sets ParameterName.
    ''' </summary>
    Public Function AddWithValue(parameterName As String, value As Object) As DbParameter
        Dim p As DbParameter = cmd.CreateParameter()
        p.Value = value
        cmd.Parameters.Add(p)
        Return p
    End Function

    Public Sub Clear()
        cmd.Parameters.Clear()
    End Sub
End Class

Public Class OleDbDataAdapter
    Inherits DbDataAdapter
    Friend Builder As OleDbCommandBuilder

    Public Sub New()
    End Sub

    Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
        SelectCommand = New OleDbCommand() With {.CommandText = selectCommandText, .Connection = selectConnection}
    End Sub

    Public Shadows Property SelectCommand As OleDbCommand
        Get
            Return CType(MyBase.SelectCommand, OleDbCommand)
        End Get
        Set(value As OleDbCommand)
            MyBase.SelectCommand = value
        End Set
    End Property

    ' The command builder supplies the insert, update and delete commands row by row.
    Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
        If Builder IsNot Nothing Then Builder.Updating(value)
    End Sub
End Class

Public Class OleDbCommandBuilder
    Inherits DbCommandBuilder

    ' Rows are matched on their key only (Jet's builder compares every column; nothing here relies on it).
    Public Sub New(adapter As OleDbDataAdapter)
        QuotePrefix = "["
        QuoteSuffix = "]"
        ConflictOption = ConflictOption.OverwriteChanges
        DataAdapter = adapter
    End Sub

    Friend Sub Updating(e As RowUpdatingEventArgs)
        RowUpdatingHandler(e)
    End Sub

    Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
        parameter.DbType = CType(row(SchemaTableColumn.ProviderType), DbType)
    End Sub

    Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
        Return "@p" & parameterOrdinal
    End Function

    Protected Overrides Function GetParameterName(parameterName As String) As String
        Return "@" & parameterName
    End Function

    Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
        Return "@p" & parameterOrdinal
    End Function

    ' A COUNTER column (a lone INTEGER key in SQLite) numbers new rows itself: it is left out of INSERT, as Jet's builder does.
    Protected Overrides Function GetSchemaTable(sourceCommand As DbCommand) As DataTable
        Dim t As DataTable = MyBase.GetSchemaTable(sourceCommand)
        Dim keys As DataRow() = t.Select("IsKey = True")
        If keys.Length = 1 AndAlso t.Columns.Contains("DataTypeName") AndAlso String.Equals(Convert.ToString(keys(0)("DataTypeName")), "INTEGER", StringComparison.OrdinalIgnoreCase) Then
            t.Columns("IsAutoIncrement").ReadOnly = False
            keys(0)("IsAutoIncrement") = True
        End If
        Return t
    End Function

    Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
        Dim a As OleDbDataAdapter = CType(adapter, OleDbDataAdapter)
        a.Builder = If(a.Builder Is Me, Nothing, Me)
    End Sub
End Class

Public Class OleDbException
    Inherits DbException

    Friend Sub New(message As String, inner As Exception)
        MyBase.New(message, inner)
    End Sub
End Class
