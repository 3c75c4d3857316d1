' Stand-in for System.Data.OleDb, which has no Jet provider off Windows: the connection opens
' the file that the Jet connection string names as an SQLite database (Mono.Data.Sqlite).

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private m_sqlite As SqliteConnection

        Public Overrides Property ConnectionString() As String

        Public Overrides ReadOnly Property Database() As String
            Get
                Return String.Empty
            End Get
        End Property

        ''' <summary>The Data Source of the connection string, with slashes for backslashes.</summary>
        Public Overrides ReadOnly Property DataSource() As String
            Get
                Dim builder As New DbConnectionStringBuilder()
                builder.ConnectionString = ConnectionString
                ' Backslashes become slashes here; the public class returns the Data Source as
                ' written.
                Return CStr(builder("Data Source")).Replace("\"c, "/"c)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                ' Read while closed, this throws NullReferenceException; the public class throws
                ' InvalidOperationException.
                Return m_sqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return If(m_sqlite Is Nothing, ConnectionState.Closed, m_sqlite.State)
            End Get
        End Property

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                Return m_sqlite
            End Get
        End Property

        ''' <summary>
        ''' Opens the database file, relative to the current folder; as with Jet, a missing file
        ''' is an error rather than a new database.
        ''' </summary>
        Public Overrides Sub Open()
            Dim path As String = IO.Path.GetFullPath(DataSource)
            If Not IO.File.Exists(path) Then
                Throw New IO.FileNotFoundException("Could not find file '" & path & "'.", path)
            End If
            ' Opening an already open connection replaces it here; the public class throws
            ' InvalidOperationException.
            m_sqlite = New SqliteConnection("Data Source=" & path)
            m_sqlite.Open()
        End Sub

        Public Overrides Sub Close()
            If m_sqlite IsNot Nothing Then
                m_sqlite.Close()
                m_sqlite = Nothing
            End If
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return New OleDbTransaction(Me, m_sqlite.BeginTransaction(isolationLevel))
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Dim command As New OleDbCommand()
            command.Connection = Me
            Return command
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly m_connection As OleDbConnection
        Friend ReadOnly Sqlite As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection, ByVal transaction As SqliteTransaction)
            m_connection = connection
            Sqlite = transaction
        End Sub

        Protected Overrides ReadOnly Property DbConnection() As DbConnection
            Get
                Return m_connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
            Get
                Return Sqlite.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Sqlite.Rollback()
        End Sub
    End Class

    ''' <summary>
    ''' This has only DbDataAdapter's members; the public class adds typed command properties,
    ''' constructors and row-updated events.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter
    End Class
End Namespace
