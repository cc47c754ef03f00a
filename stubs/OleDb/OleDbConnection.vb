' Stand-in for System.Data.OleDb.OleDbConnection with the SQLOLEDB provider: Mono does not
' implement OleDb, so this connection hands on to PostgreSQL through Npgsql. It is compiled as
' source into each VB project that uses OleDb (Friend, so no copy is seen by another assembly).
' The connection string keeps its SQL Server form: Initial Catalog picks the database, Data Source
' the host (host,port also), User ID and Password the role; Provider and the rest are ignored.
Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection

        Private _connectionString As String = ""
        Friend Pg As Global.Npgsql.NpgsqlConnection
        Friend CurrentTransaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If State <> ConnectionState.Closed Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _connectionString = If(value, "")
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If Pg Is Nothing OrElse (Pg.State And ConnectionState.Open) = 0 Then Return ConnectionState.Closed
                Return ConnectionState.Open
            End Get
        End Property

        Public Sub Open()
            If State <> ConnectionState.Closed Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim c As New Global.Npgsql.NpgsqlConnection(PgConnectionString(_connectionString))
            c.Open()
            Pg = c
        End Sub

        Public Sub Close()
            CurrentTransaction = Nothing
            If Pg IsNot Nothing Then
                Pg.Close()
                Pg = Nothing
            End If
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            If CurrentTransaction IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            CurrentTransaction = New OleDbTransaction(Me, Pg.BeginTransaction())
            Return CurrentTransaction
        End Function

        Friend ReadOnly Property PgSettings() As Global.Npgsql.NpgsqlConnectionStringBuilder
            Get
                Return New Global.Npgsql.NpgsqlConnectionStringBuilder(PgConnectionString(_connectionString))
            End Get
        End Property

        ''' <summary>The Npgsql form of an SQL Server (OleDb) connection string.</summary>
        Friend Shared Function PgConnectionString(ByVal oleDbString As String) As String
            Dim src As New Global.System.Data.Common.DbConnectionStringBuilder()
            src.ConnectionString = oleDbString
            Dim pg As New Global.Npgsql.NpgsqlConnectionStringBuilder()
            Dim v As Object = Nothing
            If src.TryGetValue("Data Source", v) OrElse src.TryGetValue("Server", v) Then
                Dim host As String = CStr(v).Trim()
                If host.Contains(",") Then
                    pg.Port = CInt(host.Substring(host.IndexOf(",") + 1).Trim())
                    host = host.Substring(0, host.IndexOf(","))
                End If
                If host.Contains("\") Then host = host.Substring(0, host.IndexOf("\"))
                If host = "." OrElse host.ToLowerInvariant() = "(local)" OrElse host = "" Then host = "localhost"
                pg.Host = host
            Else
                pg.Host = "localhost"
            End If
            If src.TryGetValue("Initial Catalog", v) OrElse src.TryGetValue("Database", v) Then pg.Database = CStr(v)
            If src.TryGetValue("User ID", v) OrElse src.TryGetValue("UID", v) Then pg.Username = CStr(v)
            If src.TryGetValue("Password", v) OrElse src.TryGetValue("PWD", v) Then pg.Password = CStr(v)
            Return pg.ConnectionString
        End Function
    End Class

    Friend Class OleDbTransaction

        Friend ReadOnly Pg As Global.Npgsql.NpgsqlTransaction
        Private ReadOnly _connection As OleDbConnection

        Friend Sub New(ByVal connection As OleDbConnection, ByVal tx As Global.Npgsql.NpgsqlTransaction)
            _connection = connection
            Pg = tx
        End Sub

        ' Nothing once the transaction is committed or rolled back, as in OleDb.
        Public ReadOnly Property Connection() As OleDbConnection
            Get
                Return If(Pg.Connection Is Nothing, Nothing, _connection)
            End Get
        End Property

        Public Sub Commit()
            Pg.Commit()
            Done()
        End Sub

        Public Sub Rollback()
            Pg.Rollback()
            Done()
        End Sub

        Private Sub Done()
            If _connection.CurrentTransaction Is Me Then _connection.CurrentTransaction = Nothing
        End Sub
    End Class
End Namespace
