' Stand-in for System.Data.OleDb.OleDbDataReader (SQLOLEDB provider) on PostgreSQL through
' Npgsql; see OleDbConnection.vb. It holds the rows read by OleDbCommand.ExecuteReader. The typed
' getters convert the stored value to the type the caller asks for (GetByte on a smallint,
' GetDouble on a numeric, GetString on a char(n) ...); a Null still fails there, as in OleDb.
Namespace Global.System.Data.OleDb

    Friend Class OleDbDataReader
        Private ReadOnly _names As New List(Of String)
        Private ReadOnly _rows As New List(Of Object())
        Private _row As Integer = -1
        Private _closed As Boolean

        Friend Sub New()
        End Sub

        Friend Sub New(ByVal r As Global.Npgsql.NpgsqlDataReader)
            For i As Integer = 0 To r.FieldCount - 1
                _names.Add(r.GetName(i))
            Next
            While r.Read()
                Dim values(r.FieldCount - 1) As Object
                r.GetValues(values)
                _rows.Add(values)
            End While
        End Sub

        Public Function Read() As Boolean
            If _closed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If _row < _rows.Count Then _row += 1
            Return _row < _rows.Count
        End Function

        Public Sub Close()
            _closed = True
        End Sub

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                For i As Integer = 0 To _names.Count - 1
                    If String.Equals(_names(i), name, StringComparison.OrdinalIgnoreCase) Then Return GetValue(i)
                Next
                Throw New IndexOutOfRangeException(name)
            End Get
        End Property

        Public Function GetValue(ByVal ordinal As Integer) As Object
            If _closed OrElse _row < 0 OrElse _row >= _rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return _rows(_row)(ordinal)
        End Function

        Public Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        Private Function NotNull(ByVal ordinal As Integer) As Object
            Dim v As Object = GetValue(ordinal)
            If TypeOf v Is DBNull Then Throw New InvalidCastException("Data is Null. This method or property cannot be called on Null values.")
            Return v
        End Function

        Public Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(NotNull(ordinal))
        End Function

        Public Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(NotNull(ordinal))
        End Function

        Public Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(NotNull(ordinal))
        End Function

        Public Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(NotNull(ordinal))
        End Function

        Public Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(NotNull(ordinal))
        End Function

        Public Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(NotNull(ordinal))
        End Function

        Public Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(NotNull(ordinal))
        End Function
    End Class
End Namespace
