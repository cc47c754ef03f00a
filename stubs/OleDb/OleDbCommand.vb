' Stand-in for System.Data.OleDb.OleDbCommand / OleDbParameter (SQLOLEDB provider) on PostgreSQL
' through Npgsql; see OleDbConnection.vb. The "?" markers take the parameters in the order they
' were added (names are not used, as in OleDb). Values go to the server untyped, as text, so that
' PostgreSQL converts them to the column or operand they meet, as SQL Server converts them; only
' byte arrays go typed (bytea). Inside a transaction each statement runs under a savepoint, so a
' failed statement is undone alone and the transaction goes on, as on SQL Server. A blank string
' where a number or date goes is read as SQL Server reads it (0, 1 Jan 1900).
Namespace Global.System.Data.OleDb

    Friend Class OleDbCommand
        Implements IDisposable

        Public Property CommandText() As String = ""
        Public Property Connection() As OleDbConnection
        Public Property Transaction() As OleDbTransaction
        Public ReadOnly Property Parameters() As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Run(Function(c) c.ExecuteNonQuery(), "ExecuteNonQuery")
        End Function

        Public Function ExecuteScalar() As Object
            Return Run(Function(c) c.ExecuteScalar(), "ExecuteScalar")
        End Function

        ''' <summary>The rows are read at once, so the connection is free for the next command
        ''' while the reader is still being read, as SQLOLEDB allowed.</summary>
        Public Function ExecuteReader() As OleDbDataReader
            Return Run(Function(c)
                           Using r = c.ExecuteReader()
                               Return New OleDbDataReader(r)
                           End Using
                       End Function, "ExecuteReader")
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Function Run(Of T)(ByVal work As Func(Of Global.Npgsql.NpgsqlCommand, T), ByVal what As String) As T
            If Connection Is Nothing Then Throw New InvalidOperationException(what & ": Connection property has not been initialized.")
            If Connection.State <> ConnectionState.Open Then Throw New InvalidOperationException(what & " requires an open and available Connection. The connection's current state is closed.")
            If SqlServerText.RunBackupOrRestore(CommandText, Connection) Then
                ' Nothing to read: no rows, no count (-1), no scalar.
                If GetType(T) Is GetType(OleDbDataReader) Then Return CType(CObj(New OleDbDataReader()), T)
                Return CType(If(GetType(T) Is GetType(Integer), CObj(-1), Nothing), T)
            End If

            Dim locks As New List(Of String)
            Dim markers As Integer
            Dim sql As String = SqlServerText.Translate(CommandText, markers, locks)
            If Parameters.List.Count < markers Then Throw New InvalidOperationException("No value given for one or more required parameters.")

            Using cmd As New Global.Npgsql.NpgsqlCommand(sql, Connection.Pg)
                For i As Integer = 0 To markers - 1
                    cmd.Parameters.Add(Parameters.List(i).ToPg("p" & (i + 1)))
                Next
                Dim tx As OleDbTransaction = Connection.CurrentTransaction
                If tx IsNot Nothing Then cmd.Transaction = tx.Pg
                Try
                    Return Attempt(cmd, work, tx, locks)
                Catch ex As Global.Npgsql.PostgresException When ex.SqlState = "22P02" OrElse ex.SqlState = "22007" OrElse ex.SqlState = "22008"
                    If Not BlankToZero(cmd) Then Throw
                End Try
                Return Attempt(cmd, work, tx, locks)
            End Using
        End Function

        Private Function Attempt(Of T)(ByVal cmd As Global.Npgsql.NpgsqlCommand, ByVal work As Func(Of Global.Npgsql.NpgsqlCommand, T), ByVal tx As OleDbTransaction, ByVal locks As List(Of String)) As T
            If tx Is Nothing Then Return work(cmd)
            tx.Pg.Save("oledb_statement")
            Try
                For Each table As String In locks
                    Using lk As New Global.Npgsql.NpgsqlCommand("LOCK TABLE " & table & " IN EXCLUSIVE MODE", Connection.Pg, tx.Pg)
                        lk.ExecuteNonQuery()
                    End Using
                Next
                Dim result As T = work(cmd)
                tx.Pg.Release("oledb_statement")
                Return result
            Catch
                tx.Pg.Rollback("oledb_statement")
                Throw
            End Try
        End Function

        ''' <summary>SQL Server reads a blank string as 0 where an integer or float goes, and as
        ''' 1 Jan 1900 where a date goes. Gives the blank parameters those values where the server
        ''' takes them so; False when there is none.</summary>
        Private Function BlankToZero(ByVal cmd As Global.Npgsql.NpgsqlCommand) As Boolean
            Dim blanks As New List(Of Integer)
            For i As Integer = 0 To cmd.Parameters.Count - 1
                If TypeOf cmd.Parameters(i).Value Is String AndAlso CStr(cmd.Parameters(i).Value).Trim() = "" Then blanks.Add(i)
            Next
            If blanks.Count = 0 Then Return False
            Dim types As New Global.Npgsql.NpgsqlCommand(cmd.CommandText, cmd.Connection, cmd.Transaction)
            Global.Npgsql.NpgsqlCommandBuilder.DeriveParameters(types)
            Dim changed As Boolean = False
            For Each i As Integer In blanks
                Select Case types.Parameters(i).DataTypeName.ToLowerInvariant().Replace("public.", "")
                    Case "smallint", "integer", "bigint", "real", "double precision"
                        cmd.Parameters(i).Value = "0" : changed = True
                    Case "timestamp without time zone", "timestamp", "date", "datetime"
                        cmd.Parameters(i).Value = "1900-01-01" : changed = True
                End Select
            Next
            Return changed
        End Function
    End Class

    Friend Class OleDbParameter
        Public Property ParameterName() As String = ""
        Public Property Value() As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Friend Function ToPg(ByVal name As String) As Global.Npgsql.NpgsqlParameter
            Dim p As New Global.Npgsql.NpgsqlParameter() With {.ParameterName = name}
            Dim v As Object = Value
            Dim inv = Global.System.Globalization.CultureInfo.InvariantCulture
            If TypeOf v Is Byte() Then
                p.NpgsqlDbType = Global.NpgsqlTypes.NpgsqlDbType.Bytea
                p.Value = v
                Return p
            End If
            p.NpgsqlDbType = Global.NpgsqlTypes.NpgsqlDbType.Unknown
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                p.Value = DBNull.Value
            ElseIf TypeOf v Is Date Then
                p.Value = CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", inv)
            ElseIf TypeOf v Is Boolean Then
                p.Value = If(CBool(v), "1", "0")
            ElseIf TypeOf v Is Double Then
                p.Value = CDbl(v).ToString("R", inv)
            ElseIf TypeOf v Is Single Then
                p.Value = CSng(v).ToString("R", inv)
            ElseIf TypeOf v Is [Enum] Then
                p.Value = Convert.ToInt64(v).ToString(inv)
            Else
                p.Value = Convert.ToString(v, inv)
            End If
            Return p
        End Function
    End Class

    Friend Class OleDbParameterCollection
        Friend ReadOnly List As New List(Of OleDbParameter)

        Public Function Add(ByVal value As OleDbParameter) As OleDbParameter
            List.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function
    End Class
End Namespace
