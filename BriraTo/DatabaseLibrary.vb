' Keeps shared connection state for an OLE DB database, plus small helpers that read and write its
' setup tables. OpenConnection reads the connection string from ConnectionString.Txt beside the
' executable. If that fails, it asks the user through a Data Link dialog, which writes the file.
' It then opens G__CONNECTION and builds strings for the Master and OfficeSysImage catalogs. Each
' later helper opens its own short-lived connection on ConString, runs one statement and closes
' it, so ConString must be set first. SetEnvironment and SetPrintSetupEnvironment add or update a
' key/value row inside a transaction, and SetEnvironment also updates globals and the menu form.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.OleDb

Partial Module DatabaseLibrary

    Public G__DATABASENAME As String

    ''' <summary>
    ''' Copy of ConString with the catalog switched to Master, built by OpenConnection only after
    ''' the shared connection opens.
    ''' </summary>
    Public MasterDatabaseConString As String
    Public OfficeSysImageConString As String
    Public G__tmpIsRecordFoundStatus As Byte
    Public DBH_indx As Integer
    Public IntactTool As New IntactTools.IntactTools
    ''' <summary>
    ''' Opened by OpenConnection and closed there if anything fails; G__CONNECTIONtmp gets the same
    ''' string but is not opened here.
    ''' </summary>
    Public G__CONNECTION = New OleDbConnection
    Public G__CONNECTIONtmp = New OleDbConnection

    Public DBH_Locations(0) As String
    Public DBH_City(0) As String
    Public DBH_State(0) As String
    Public DBH_Citizenship(0) As String
    Public DBH_Religion(0) As String
    Public DBH_Category(0) As String
    Public DBH_Preschool(0) As String
    Public DBH_FormTypeDesc(0) As String
    Public DBH_SessionCode(0) As String
    Public DBH_CourseCode(0) As String
    Public DBH_StudCast(0) As String
    Public DBH_BankName(0) As String
    Public DBH_InFevourOf(0) As String

    ''' <summary>
    ''' Returns True only when G__CONNECTION opens; any exception in the Try closes it and returns
    ''' False.
    ''' </summary>
    Public Function OpenConnection() As Boolean

        G__DATABASENAME = "OfficeSys_v1"
        G__DATABASE_ENV = GC__MSSQLSERVER

        Call SetConnectionString()

        Try

            ' When the file cannot be read the user is prompted; the prompt's result is not
            ' checked, so the Open below decides success with whatever ConString then holds.
            If SetConnectionString() = False Then
                Call ReSetConnectionString()
            End If

            G__CONNECTION.ConnectionString = ConString
            G__CONNECTIONtmp.ConnectionString = ConString
            ' The derived catalog strings are built only after this Open succeeds, so they are
            ' left unset when it throws.
            G__CONNECTION.Open()

            Call MakeConnectionStringForMasterDatabase(ConString)
            Call MakeConnectionStringForOfficeSysImage(ConString)

            OpenConnection = True

        Catch exp As Exception

            G__CONNECTION.Close()
            OpenConnection = False
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Returns True when the first line of the file is read into ConString; a missing or unreadable
    ''' file shows a message and returns False, leaving ConString as it was.
    ''' </summary>
    Public Function SetConnectionString() As Boolean
        SetConnectionString = False
        Dim fno As Short
        Dim RecordFound As String = ""
        Try
            fno = FreeFile()
            ' LineInput reads the whole line, commas included, so only the first line of the file
            ' is used.
            FileOpen(fno, My.Application.Info.DirectoryPath & "\ConnectionString.Txt", OpenMode.Input)
            RecordFound = LineInput(fno)
            FileClose(fno)
            ConString = RecordFound
            SetConnectionString = True
            Exit Function
        Catch Excep As Exception
            MsgBox("Geting Database Connection Error...", MsgBoxStyle.Critical)
            FileClose(fno)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Shows the Data Link dialog and tests the chosen string with a fresh connection. Only if it
    ''' opens is the string written to ConnectionString.Txt, replacing its contents, and copied to
    ''' ConString. Returns True only in that case; cancelling the dialog or a failed open ends in
    ''' the Catch with a message and a False result.
    ''' </summary>
    Public Function ReSetConnectionString() As Boolean
        Dim MyConnectionSetup As New MSDASC.DataLinks
        Dim tmpCon As New OleDbConnection
        Dim CString As String
        Dim ObjConn As New ADODB.Connection
        Dim SetupStatus As Boolean = False
        Dim fno As Short
        Try
            ObjConn = MyConnectionSetup.PromptNew()
            tmpCon.ConnectionString = ObjConn.ConnectionString
            tmpCon.Open()
            If tmpCon.State = ConnectionState.Open Then
                MsgBox("Connection Successful.", MsgBoxStyle.Information)
                ' The string is read back from the opened connection rather than from the dialog's
                ' object, so the file holds what the provider accepted.
                CString = tmpCon.ConnectionString()
                fno = FreeFile()
                FileOpen(fno, My.Application.Info.DirectoryPath & "\ConnectionString.Txt", OpenMode.Output)
                ' Written as one line so SetConnectionString's LineInput reads it back whole.
                PrintLine(fno, CString)
                FileClose(fno)
                ConString = CString
                SetupStatus = True
            End If
            tmpCon.Close()
            ReSetConnectionString = SetupStatus
            Exit Function
        Catch Excep As Exception
            MsgBox("Connection Error...", MsgBoxStyle.Critical)
            tmpCon.Close()
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Keeps everything up to and including "Catalog=", puts Master in place of the catalog name,
    ''' then appends everything from "Data Source=" onward. For example,
    ''' "Provider=SQLOLEDB.1;Initial Catalog=OfficeSys_v1;Data Source=SRV" has "Catalog=" at 29, so
    ''' Left keeps 36 characters, and the result is "Provider=SQLOLEDB.1;Initial Catalog=Master;Data
    ''' Source=SRV". Keys between the catalog and ";Data Source=" are dropped.
    ''' </summary>
    Private Sub MakeConnectionStringForMasterDatabase(ByVal cString As String)
        Dim ReqString As String = ""
        Dim RestringPart As String = ""
        Dim Charpos As Integer
        Charpos = InStr(1, cString, "Catalog=")
        ReqString = Left(cString, Charpos + 7)
        Charpos = InStr(1, cString, ";Data Source=")
        RestringPart = Right(cString, Len(cString) - Charpos)
        ReqString = ReqString & "Master" & ";" & RestringPart
        MasterDatabaseConString = ReqString
    End Sub
    ''' <summary>
    ''' Same splice as MakeConnectionStringForMasterDatabase, with OfficeSysImage as the catalog
    ''' name.
    ''' </summary>
    Private Sub MakeConnectionStringForOfficeSysImage(ByVal cString As String)
        Dim ReqString As String = ""
        Dim RestringPart As String = ""
        Dim Charpos As Integer
        Charpos = InStr(1, cString, "Catalog=")
        ReqString = Left(cString, Charpos + 7)
        Charpos = InStr(1, cString, ";Data Source=")
        RestringPart = Right(cString, Len(cString) - Charpos)
        ReqString = ReqString & "OfficeSysImage" & ";" & RestringPart
        OfficeSysImageConString = ReqString
    End Sub
#Region "P_ServiceAuthentication"

    ''' <summary>
    ''' True only when the P_ServiceAuthentication row for this user and service has Allowed equal
    ''' to 1. With no row, ExecuteScalar gives Nothing, which converts to 0 and gives False; a value
    ''' that cannot convert lands in the Catch. The Open comes before the Try, so a connection
    ''' failure reaches the caller.
    ''' </summary>
    Public Function CheckAuthentication(ByVal ServiceNo As Short, ByVal UserID As String) As Boolean
        Dim tmpCon = New OleDbConnection
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        Dim REsult As Byte
        ' ServiceNo is placed into the text as a number, while UserID is bound. OLE DB matches ?
        ' markers by position, so parameter order matters and the names do not.
        Dim Cmd As OleDbCommand = New OleDbCommand("Select Allowed From P_ServiceAuthentication Where U_ID=? And ServiceNo=" & ServiceNo & " ", tmpCon)
        Cmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(UserID)))
        Try
            REsult = Cmd.ExecuteScalar
            If REsult = 1 Then
                CheckAuthentication = True
            Else
                CheckAuthentication = False
            End If
        Catch ex As Exception
            CheckAuthentication = False
        End Try
        tmpCon.Close()
    End Function

    ''' <summary>True when Password is the one P_User keeps, with Encrypt_v1, for the user.</summary>
    Public Function IsPasswordOfUser(ByVal UserID As String, ByVal Password As String) As Boolean
        Dim tmpCon = New OleDbConnection
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        Dim Cmd As OleDbCommand = New OleDbCommand("Select Password From P_User Where U_ID=?", tmpCon)
        Cmd.Parameters.Add(New OleDbParameter("@U_ID", Trim(UserID)))
        ' Nothing here means no such user, which makes the result False before Decrypt_v1 is
        ' reached; surrounding spaces on either side are ignored.
        Dim Stored As Object = Cmd.ExecuteScalar
        tmpCon.Close()
        IsPasswordOfUser = Stored IsNot Nothing AndAlso Trim(Decrypt_v1(Stored)) = Trim(Password)
    End Function
#End Region

#Region "Data Check"
    ''' <summary>
    ''' TableName and FieldName are put into the SQL text as they are, so they must be column and
    ''' table names from code. Only the first matching row is read, and it must equal Value after
    ''' both are trimmed.
    ''' </summary>
    Public Function IsExistStrValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As String) As Boolean
        Dim tmpCon = New OleDbConnection
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        Dim AdaptorRS As New OleDbCommand("Select " & FieldName & " From " & TableName & " Where " & FieldName & "=?", tmpCon)
        AdaptorRS.Parameters.Add(New OleDbParameter("@Value", Trim(Value)))
        Dim FoundValue As Object = AdaptorRS.ExecuteScalar
        If FoundValue IsNot Nothing AndAlso Trim(FoundValue) = Trim(Value) Then
            IsExistStrValue = True
        Else
            IsExistStrValue = False
        End If
        AdaptorRS = Nothing
        tmpCon.Close()
    End Function
    Public Function IsExistIntValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As Integer) As Boolean
        Dim tmpCon = New OleDbConnection
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        ' Value is put into the text as a number; the late-bound comparison below converts the
        ' stored value for the check.
        Dim AdaptorRS As New OleDbCommand("Select " & FieldName & " From " & TableName & " Where " & FieldName & "=" & Value & " ", tmpCon)
        Dim FoundValue As Object = AdaptorRS.ExecuteScalar
        If FoundValue IsNot Nothing AndAlso FoundValue = Value Then
            IsExistIntValue = True
        Else
            IsExistIntValue = False
        End If
        AdaptorRS = Nothing
        tmpCon.Close()
    End Function

    ''' <summary>
    ''' Condition is raw SQL placed after Where; callers double single quotes in values, as
    ''' SetEnvironment does. True as soon as the reader yields one row, and closing the connection
    ''' also ends the open reader.
    ''' </summary>
    Public Function IsAnyRecord(ByVal TableName As String, ByVal Condition As String) As Boolean
        Dim tmpCon = New OleDbConnection
        tmpCon.ConnectionString = ConString
        tmpCon.open()

        Dim AdaptorRS As New OleDbCommand("Select * From " & TableName & " Where " & Condition & " ", tmpCon)
        Dim RS As OleDbDataReader = AdaptorRS.ExecuteReader
        If RS.Read Then
            IsAnyRecord = True
        Else
            IsAnyRecord = False
        End If
        AdaptorRS = Nothing
        RS = Nothing
        tmpCon.Close()
    End Function
#End Region

#Region "P_EnvironmentSetup"
    ''' <summary>
    ''' Returns the FieldValue stored for this key and user; with no U_ID the row saved under "**"
    ''' is read. A missing row gives Nothing, which Trim turns into an empty string. Keys that
    ''' SetEnvironment encrypts come back still encrypted.
    ''' </summary>
    Public Function GetEnvironment(ByVal FieldName As String, Optional ByVal U_ID As String = "**") As String
        Dim tmpCon = New OleDbConnection
        Dim RetString As String
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        Dim AdaptorRS As New OleDbCommand("Select FieldValue From P_EnvironmentSetup Where FieldDetail=? And U_ID=?", tmpCon)
        AdaptorRS.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
        AdaptorRS.Parameters.Add(New OleDbParameter("@U_ID", Trim(U_ID)))
        RetString = Trim(AdaptorRS.ExecuteScalar)
        AdaptorRS = Nothing

        GetEnvironment = RetString
        tmpCon.close()
    End Function
    ''' <summary>
    ''' Returns 1 after the row is saved and the matching global is updated, or 0 after a rollback,
    ''' with globals left unchanged. The existence check runs through IsAnyRecord on its own
    ''' connection, before this transaction starts.
    ''' </summary>
    Public Function SetEnvironment(ByVal FieldName As String, ByVal FieldValue As String, Optional ByVal U_ID As String = "**", Optional ByVal AdditionalInfo As String = "") As Byte
        Dim tmpCon = New OleDbConnection
        Dim bChksts As Boolean
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        bChksts = IsAnyRecord("P_EnvironmentSetup", "U_ID='" & Trim(U_ID).Replace("'", "''") & "' And FieldDetail='" & Trim(FieldName).Replace("'", "''") & "' ")
        Dim Trans As OleDbTransaction
        Trans = tmpCon.BeginTransaction


        ' Admin_Lock_Date, Cur_Session and Trans_LT are stored encrypted with Encrypt_v1; every
        ' other key is stored as given.
        If Trim(FieldName = "Admin_Lock_Date") Then
            FieldValue = Encrypt_v1(FieldValue)
        ElseIf Trim(FieldName = "Cur_Session") Then
            FieldValue = Encrypt_v1(FieldValue)
        ElseIf Trim(FieldName = "Trans_LT") Then
            FieldValue = Encrypt_v1(FieldValue)
        End If

        Try
            Dim AdaptorRS As OleDbCommand
            If bChksts = False Then
                ' The bound values follow the column order in the Insert, and in the Update they
                ' follow the Set then Where order, because the markers are positional.
                AdaptorRS = New OleDbCommand("Insert Into P_EnvironmentSetup(FieldValue,U_ID,FieldDetail) Values(?,?,?)", tmpCon)
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@U_ID", Trim(U_ID)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
            Else
                AdaptorRS = New OleDbCommand("Update P_EnvironmentSetup Set FieldValue=? Where U_ID=? And FieldDetail=?", tmpCon)
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@U_ID", Trim(U_ID)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
            End If
            ' A command on a connection with an open transaction must be enlisted in it, or
            ' ADO.NET refuses to run it.
            AdaptorRS.Transaction = Trans
            AdaptorRS.ExecuteNonQuery()
            Trans.Commit()
        Catch Ex As Exception
            MsgBox(Ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            Trans.Rollback()
            SetEnvironment = 0
            tmpCon.close()
            Exit Function
        End Try

        ' Globals are updated only after the commit, so the in-memory values match what is stored.
        ' The date is kept in a cookie and on the menu label, and the financial year is worked out
        ' again from it.
        If Trim(FieldName = "Cur_Date") Then
            G__CUR_DATE = FieldValue
            IntactTool.AddCoockieEncripted("G__CUR_DATE", Format$(G__CUR_DATE, "dd-MMM-yyyy"))
            frmMenu.lblDate.Text = "Today is:[" & Format$(G__CUR_DATE, "dd-MMM-yyyy") & "]"
            Call SetCurFinYear(G__CUR_DATE)
        ElseIf Trim(FieldName = "Cur_Session") Then
            ' FieldValue is already encrypted at this point. The code is decrypted for display
            ' and for the cookie (which IntactTools encrypts itself), as frmSession writes it.
            G__CUR_SESSIONCODE = Trim(Decrypt_v1(FieldValue))
            G__CUR_SESSIONDESC = Trim(AdditionalInfo)
            IntactTool.AddCoockieEncripted("G__CUR_SESSIONCODE", Trim(G__CUR_SESSIONCODE))
            IntactTool.AddCoockieEncripted("G__CUR_SESSIONDESC", Trim(AdditionalInfo))
            frmMenu.lblSession.Text = "Academic Session : " & Trim(G__CUR_SESSIONDESC) & " (" & G__CUR_SESSIONCODE & ")"
        ElseIf Trim(FieldName = "Admin_Lock_Date") Then
            ' FieldValue was encrypted before saving, so it is decrypted back for the in-memory
            ' lock date.
            G__ADMIN_LOCK_DATE = Decrypt_v1(FieldValue)
        ElseIf Trim(FieldName = "ShowPrintPrev") Then
            G__SHOWPRINTPREVIEW = Trim(FieldValue)
        ElseIf Trim(FieldName = "Cur_Date_Policy") Then
            G__CUR_DATE_POLICY = Trim(FieldValue)
        ElseIf Trim(FieldName = "VoucherDtPolicy") Then
            G__VOUCHER_DATE_POLICY = Trim(FieldValue)
        ElseIf Trim(FieldName = "VoucherNoPolicy") Then
            G__VOUCHER_NUMBER_POLICY = Trim(FieldValue)
        End If
        SetEnvironment = 1
        tmpCon.close()
    End Function
#End Region

#Region "P_ManualDataSetting"
    ''' <summary>
    ''' Same lookup as GetEnvironment, but keyed by FieldID alone, with no user; a missing row
    ''' returns an empty string.
    ''' </summary>
    Public Function GetManualData(ByVal FieldName As String) As String
        Dim tmpCon = New OleDbConnection
        Dim RetString As String
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        Dim AdaptorRS As New OleDbCommand("Select FieldValue From P_ManualDataSetting Where FieldID=?", tmpCon)
        AdaptorRS.Parameters.Add(New OleDbParameter("@FieldID", Trim(FieldName)))
        RetString = Trim(AdaptorRS.ExecuteScalar)
        AdaptorRS = Nothing
        GetManualData = RetString
        tmpCon.close()
    End Function
#End Region

#Region "PrintSetupEnvironment"
    ''' <summary>
    ''' Same insert-or-update pattern as SetEnvironment, keyed by SetupFor and FieldDetail, with no
    ''' encryption and no globals; returns 1 on commit and 0 after a rollback.
    ''' </summary>
    Public Function SetPrintSetupEnvironment(ByVal FieldName As String, ByVal FieldValue As String, ByVal SetupFor As String) As Byte
        Dim tmpCon = New OleDbConnection
        Dim bChksts As Boolean
        tmpCon.ConnectionString = ConString
        tmpCon.open()
        bChksts = IsAnyRecord("P_PrintSetupEnvironment", "SetupFor='" & Trim(SetupFor).Replace("'", "''") & "' And FieldDetail='" & Trim(FieldName).Replace("'", "''") & "' ")
        Dim Trans As OleDbTransaction = tmpCon.BeginTransaction
        Try
            Dim AdaptorRS As OleDbCommand

            If bChksts = False Then
                AdaptorRS = New OleDbCommand("Insert Into P_PrintSetupEnvironment(SetupFor,FieldDetail,FieldValue) Values(?,?,?)", tmpCon)
                AdaptorRS.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
            Else
                AdaptorRS = New OleDbCommand("Update P_PrintSetupEnvironment Set FieldValue=? Where SetupFor=? And FieldDetail=?", tmpCon)
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldValue", Trim(FieldValue)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
                AdaptorRS.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
            End If
            AdaptorRS.Transaction = Trans
            AdaptorRS.ExecuteNonQuery()
            Trans.Commit()
        Catch Ex As Exception
            MsgBox(Ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            Trans.Rollback()
            SetPrintSetupEnvironment = 0
            tmpCon.close()
            Exit Function
        End Try
        SetPrintSetupEnvironment = 1
        tmpCon.close()
    End Function
#End Region

End Module
