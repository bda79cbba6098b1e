' Stand-in for the Jet OLE DB provider behind System.Data.OleDb, which Mono does not implement.
' Compiled into the library only off Windows (see src/cFtaElettronica.vbproj): it hands the work
' on to SQLite through Mono.Data.Sqlite, on the file named by "Data Source" in the connection
' string, and turns the two Access-only forms of the library's SQL into SQLite's. It holds only
' what the library calls. Its typed getters are as strict as Jet's.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Sqlite As SqliteConnection
        Public Property ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Opens the file named by Data Source; as with Jet, a missing file is an error, not a new
        ''' database.
        ''' </summary>
        Public Sub Open()
            Dim parti As New DbConnectionStringBuilder()
            parti.ConnectionString = ConnectionString
            Sqlite = New SqliteConnection("Data Source=" & CStr(parti("Data Source")) & ";FailIfMissing=True")
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite Is Nothing Then Exit Sub
            Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction())
        End Function
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly Sqlite As SqliteTransaction
        Public ReadOnly Property Connection As OleDbConnection

        Friend Sub New(ByVal connessione As OleDbConnection, ByVal transazione As SqliteTransaction)
            Connection = connessione
            Sqlite = transazione
        End Sub

        Public Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Sub Rollback()
            Try
                Sqlite.Rollback()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message)
            End Try
        End Sub
    End Class

    Public Class OleDbException
        Inherits DbException

        Public Sub New(ByVal messaggio As String)
            MyBase.New(messaggio)
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public Property Transaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connessione As OleDbConnection)
            CommandText = sql
            Connection = connessione
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Comando().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Comando().ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Function Comando() As SqliteCommand
            Dim cmd As SqliteCommand = Connection.Sqlite.CreateCommand()
            cmd.CommandText = InSqlite(CommandText)
            If Transaction IsNot Nothing Then cmd.Transaction = Transaction.Sqlite
            Return cmd
        End Function

        ''' <summary>
        ''' Access's "Delete * from T" becomes "Delete from T", and its date literal #MM/dd/yyyy#
        ''' (with the culture's date separator) becomes 'yyyy-MM-dd'.
        ''' </summary>
        Friend Shared Function InSqlite(ByVal sql As String) As String
            sql = Regex.Replace(sql, "\bdelete\s+\*\s+from\b", "Delete from", RegexOptions.IgnoreCase)
            Return Regex.Replace(sql, "#(\d{2})[^\d#](\d{2})[^\d#](\d{4})#", "'$3-$1-$2'")
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Sqlite As SqliteDataReader

        Friend Sub New(ByVal lettore As SqliteDataReader)
            Sqlite = lettore
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Sqlite.HasRows
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Sqlite.FieldCount
            End Get
        End Property

        Public Function Read() As Boolean
            Return Sqlite.Read()
        End Function

        Public Function GetName(ByVal i As Integer) As String
            Return Sqlite.GetName(i)
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return Sqlite.IsDBNull(i)
        End Function

        ''' <summary>
        ''' SQLite keeps a single as a double, or as an integer when it has no decimals; Jet hands
        ''' back the column's own type.
        ''' </summary>
        Public Function GetValue(ByVal i As Integer) As Object
            Dim valore As Object = Sqlite.GetValue(i)
            If Sqlite.GetDataTypeName(i) = "SINGLE" AndAlso Not TypeOf valore Is DBNull Then Return CSng(valore)
            Return valore
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return Tipizzato(Of String)(i)
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer
            If TypeOf GetValue(i) Is Long Then Return CInt(GetValue(i))
            Return Tipizzato(Of Integer)(i)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As DateTime
            Return Tipizzato(Of DateTime)(i)
        End Function

        Public Function GetFloat(ByVal i As Integer) As Single
            Return Tipizzato(Of Single)(i)
        End Function

        Public Sub Close()
            Sqlite.Close()
        End Sub

        ''' <summary>
        ''' As Jet does, a typed getter takes only a column of its own type; Null or any other type
        ''' is an InvalidCastException.
        ''' </summary>
        Private Function Tipizzato(Of T)(ByVal i As Integer) As T
            Dim valore As Object = GetValue(i)
            If Not TypeOf valore Is T Then
                Throw New InvalidCastException("La colonna " & GetName(i) & " non è di tipo " & GetType(T).Name & ".")
            End If
            Return CType(valore, T)
        End Function
    End Class

End Namespace
