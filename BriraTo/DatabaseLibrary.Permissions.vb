' Loads one user's permission flags for a service from P_ServiceAuthentication when the object is
' built, exposing six "Y"/"N" strings. Flags start as "Y", so the ADMIN user, who skips the query,
' keeps them all.
Imports System.Data.OleDb
Partial Module DatabaseLibrary
    Partial Public Class PermissionOnCCC
        Public AddNew As String = "Y"
        Public Modify As String = "Y"
        Public Delete As String = "Y"
        Public Display As String = "Y"
        Public Print As String = "Y"
        Public PrintDuplicate As String = "Y"
        '*************************************************************
        ' Class Constructor
        '*************************************************************
        Public Sub New(ByVal ServiceNo As Short)
            Dim dbComm As OleDbCommand
            Dim dbRecord As OleDbDataReader
            Dim dbCon As Object = New OleDb.OleDbConnection
            ' Only non-admin users open a connection; the ID is trimmed before comparing.
            If Trim(G__CURRENT_UID) <> "ADMIN" Then
                dbCon.ConnectionString = ConString
                dbCon.Open()
                Try
                ' ServiceNo is a Short, so concatenation adds only digits. The user ID binds to
                ' the positional ? placeholder, since OleDb matches parameters by order, not name.
                dbComm = New OleDbCommand("Select AddNew,Mod,Del,Disp,Prn,PrnDupt From P_ServiceAuthentication Where ServiceNo=" & ServiceNo & " And U_ID=? ", dbCon)
                dbComm.Parameters.AddWithValue("@U_ID", Trim(G__CURRENT_UID))
                dbRecord = dbComm.ExecuteReader()
                ' Only the first matching row is read, and column indices 0–5 follow the Select
                ' order.
                If dbRecord.Read() Then
                    AddNew = Trim(dbRecord.GetString(0))
                    Modify = Trim(dbRecord.GetString(1))
                    Delete = Trim(dbRecord.GetString(2))
                    Display = Trim(dbRecord.GetString(3))
                    Print = Trim(dbRecord.GetString(4))
                    PrintDuplicate = Trim(dbRecord.GetString(5))
                Else
                    ' No matching row means nothing was granted, so every action is denied.
                    AddNew = "N"
                    Modify = "N"
                    Delete = "N"
                    Display = "N"
                    Print = "N"
                    PrintDuplicate = "N"
                End If
                dbComm = Nothing
                dbRecord = Nothing
                Finally
                ' The connection closes even when the query or a read throws.
                dbCon.Close()
                End Try
            End If
        End Sub
    End Class
End Module
