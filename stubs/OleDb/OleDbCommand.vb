' Stand-in for System.Data.OleDb, which has no Jet provider off Windows: the command runs its
' SQL as written on the connection's SQLite database, binding the ? parameters by position.

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly m_parameters As New OleDbParameterCollection()

        Public Overrides Property CommandText() As String
        ''' <summary>
        ''' This starts at 0 and is ignored in this stub; the public OleDbCommand defaults to 30
        ''' seconds.
        ''' </summary>
        Public Overrides Property CommandTimeout() As Integer
        Public Overrides Property CommandType() As CommandType
        Public Overrides Property DesignTimeVisible() As Boolean
        Public Overrides Property UpdatedRowSource() As UpdateRowSource
        Protected Overrides Property DbConnection() As DbConnection
        Protected Overrides Property DbTransaction() As DbTransaction

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return m_parameters
            End Get
        End Property

        ''' <summary>
        ''' Cancel and Prepare do nothing here, unlike the public OleDbCommand, which cancels or
        ''' prepares the command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ToSqlite().ExecuteReader(behavior)
        End Function

        ''' <summary>The same SQL and parameter values as an SQLite command.</summary>
        Private Function ToSqlite() As SqliteCommand
            Dim command As New SqliteCommand(CommandText, CType(DbConnection, OleDbConnection).Sqlite)
            If DbTransaction IsNot Nothing Then
                command.Transaction = CType(DbTransaction, OleDbTransaction).Sqlite
            End If
            For Each parameter As OleDbParameter In m_parameters
                command.Parameters.Add(New SqliteParameter() With {.Value = If(parameter.Value, DBNull.Value)})
            Next
            Return command
        End Function
    End Class
End Namespace
