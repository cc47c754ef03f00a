' Loads the current user's per-service action flags from P_ServiceAuthentication when constructed,
' and callers then read the public "Y"/"N" fields.
Imports System.Data.OleDb
Public Class PermissionOfUser
    ''' <summary>
    ''' Every flag starts as "Y" and keeps that value for user ADMIN, because the constructor
    ''' returns before any query runs.
    ''' </summary>
    Public AddNew As String = "Y"
    Public Modify As String = "Y"
    Public Delete As String = "Y"
    Public Display As String = "Y"
    Public Print As String = "Y"
    Public PrintDuplicate As String = "Y"
    Dim OBREVEXEnv As New OBREVEXEnvironment

    Public Sub New(ByVal ServiceNo As Short)
        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim DGM_CONN As Object = New OleDb.OleDbConnection
        If Trim(OBREVEXEnv.G__CURRENT_UID) = "ADMIN" Then Exit Sub
        DGM_CONN.ConnectionString = OBREVEXEnv.ConString
        DGM_CONN.Open()
        Try
        cmd = New OleDb.OleDbCommand("Select AddNew,Mod,Del,Disp,Prn,PrnDupt From P_ServiceAuthentication " & _
        "Where ServiceNo=" & ServiceNo & " And U_ID=? ", DGM_CONN)
        cmd.Parameters.AddWithValue("?", Trim(OBREVEXEnv.G__CURRENT_UID))
        dr = cmd.ExecuteReader
        ' Only the first matching row is used, and columns map by their position in the SELECT
        ' list.
        If dr.Read Then
            AddNew = Trim(dr.GetString(0))
            Modify = Trim(dr.GetString(1))
            Delete = Trim(dr.GetString(2))
            Display = Trim(dr.GetString(3))
            Print = Trim(dr.GetString(4))
            PrintDuplicate = Trim(dr.GetString(5))
        Else
            ' With no row for this user and service, every flag becomes "N", denying all actions.
            AddNew = "N"
            Modify = "N"
            Delete = "N"
            Display = "N"
            Print = "N"
            PrintDuplicate = "N"
        End If


        cmd = Nothing
        dr = Nothing
        Finally
            ' Closes the connection whether the read succeeds or throws.
            DGM_CONN.Close()
        End Try
    End Sub
End Class
