' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which no registry serves and whose
' engine runs on Windows alone. It holds only what the library calls, and hands the work on to
' SQLite through Mono.Data.Sqlite: the SQL is taken as the project writes it, with backslash paths
' in "Data Source=", T-SQL convert(datetime, X, 103) read day first, and parameter names matched
' without regard to case. SQLite's file format needs no upgrade, so SqlCeEngine.Upgrade does nothing.

Public Class SqlCeConnection
    Friend ReadOnly Sqlite As SqliteConnection

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(Data103))
    End Sub

    Public Sub New(ByVal connectionString As String)
        Sqlite = New SqliteConnection(connectionString.Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Sub

    Public ReadOnly Property State As ConnectionState
        Get
            Return Sqlite.State
        End Get
    End Property

    Public Sub Open()
        Sqlite.Open()
    End Sub

    Public Sub Close()
        Sqlite.Close()
    End Sub
End Class

Public Class SqlCeParameterCollection
    Friend ReadOnly Valori As New List(Of KeyValuePair(Of String, Object))

    Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
        Valori.Add(New KeyValuePair(Of String, Object)(parameterName.ToLowerInvariant(), value))
    End Sub
End Class

Public Class SqlCeCommand
    Implements IDisposable
    Private Shared ReadOnly Converti103 As New Regex("convert\s*\(\s*datetime\s*,\s*('(?:[^']|'')*'|[^,()']+?)\s*,\s*103\s*\)", RegexOptions.IgnoreCase)
    Private Shared ReadOnly Parametro As New Regex("'(?:[^']|'')*'|@\w+")
    Private ReadOnly connessione As SqlCeConnection
    Public Property CommandText As String
    Public ReadOnly Property Parameters As New SqlCeParameterCollection

    Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
        Me.CommandText = commandText
        connessione = connection
    End Sub

    Public Function ExecuteNonQuery() As Integer
        Return PerSqlite().ExecuteNonQuery()
    End Function

    Public Function ExecuteReader() As SqlCeDataReader
        Return New SqlCeDataReader(PerSqlite().ExecuteReader())
    End Function

    ' Each execution makes its own SQLite command, so there is nothing held here to release.
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    ' The SQLite command of this text and these parameters, names lowered on both sides.
    Friend Function PerSqlite() As SqliteCommand
        Dim testo As String = Converti103.Replace(CommandText, "ce_data103($1)")
        testo = Parametro.Replace(testo, Function(m) If(m.Value.StartsWith("'"), m.Value, m.Value.ToLowerInvariant()))
        Dim risultato As New SqliteCommand(testo, connessione.Sqlite)
        For Each p In Parameters.Valori
            risultato.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Return risultato
    End Function
End Class

' convert(datetime, X, 103): X as dd/mm/yyyy, day and month with or without a leading zero, or a
' value already stored as a date, turned into text that sorts and compares as the date does.
<SqliteFunction(Name:="ce_data103", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class Data103
    Inherits SqliteFunction
    Private Shared ReadOnly Formati As String() = {"d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFFK"}

    Public Overrides Function Invoke(ByVal args As Object()) As Object
        Dim data As DateTime
        If DateTime.TryParseExact(Convert.ToString(args(0), CultureInfo.InvariantCulture).Trim(), Formati, CultureInfo.InvariantCulture, DateTimeStyles.None, data) Then
            Return data.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End If
        Return DBNull.Value
    End Function
End Class

Public Class SqlCeDataReader
    Implements IDisposable
    Private ReadOnly lettore As SqliteDataReader

    Friend Sub New(ByVal reader As SqliteDataReader)
        lettore = reader
    End Sub

    Public Function Read() As Boolean
        Return lettore.Read()
    End Function

    Public Function NextResult() As Boolean
        Return lettore.NextResult()
    End Function

    Public Sub Close()
        lettore.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lettore.Dispose()
    End Sub

    Public ReadOnly Property FieldCount As Integer
        Get
            Return lettore.FieldCount
        End Get
    End Property

    Public ReadOnly Property RecordsAffected As Integer
        Get
            Return lettore.RecordsAffected
        End Get
    End Property

    Public Function GetValue(ByVal i As Integer) As Object
        Return lettore.GetValue(i)
    End Function

    Public Function GetSchemaTable() As DataTable
        Return lettore.GetSchemaTable()
    End Function

    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return lettore(name)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal i As Integer) As Object
        Get
            Return lettore(i)
        End Get
    End Property
End Class

Public Class SqlCeDataAdapter
    Private ReadOnly comando As SqlCeCommand

    Public Sub New(ByVal selectCommand As SqlCeCommand)
        comando = selectCommand
    End Sub

    ' Like any DbDataAdapter, SQLite's opens a closed connection and closes it again.
    Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
        Return New SqliteDataAdapter(comando.PerSqlite()).Fill(dataSet, srcTable)
    End Function
End Class

Public Class SqlCeEngine
    Implements IDisposable

    Public Sub New(ByVal connectionString As String)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public Sub Upgrade(ByVal destConnectionString As String)
    End Sub
End Class

Public Class SqlCeInvalidDatabaseFormatException
    Inherits Exception
End Class
