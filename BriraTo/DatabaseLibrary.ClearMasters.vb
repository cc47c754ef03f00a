' Holds OleDb helpers in a shared module: two lookups that each read one value, and several
' routines that empty master tables or delete session- or student-linked rows within a numeric
' range. Every routine opens its own connection from ConString and closes it before returning, so
' no connection is shared between calls. Each deletion routine runs all its DELETE statements on
' one transaction, so a failure in any statement rolls back the earlier ones. The deletion
' routines report success or failure only through message boxes and do not rethrow, so callers
' cannot tell the outcome from the call itself.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Module DatabaseLibrary

    ''' <summary>
    ''' Returns the trimmed FieldValue for the row matching both SetupFor and FieldDetail, with both
    ''' arguments trimmed first. If no row matches, ExecuteScalar gives Nothing and Trim turns that
    ''' into an empty string. Query errors are not caught and reach the caller, but the Finally
    ''' block still closes the connection.
    ''' </summary>
    Public Function GetPrintSetupEnvironment(ByVal FieldName As String, ByVal SetupFor As String) As String

        ' The connection is typed As Object, so .open and .close are late-bound; Option Strict Off
        ' permits this and the implicit conversion when cn is passed to OleDbCommand.
        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()
            Try
            Dim cmdPrintSetup As New OleDbCommand("Select FieldValue From P_PrintSetupEnvironment Where SetupFor=? And FieldDetail=?", cn)
            ' OleDb binds parameters by position, not by name, so these two Adds must stay in the
            ' same order as the ? marks: SetupFor first, then FieldDetail.
            cmdPrintSetup.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
            cmdPrintSetup.Parameters.Add(New OleDbParameter("@FieldDetail", Trim(FieldName)))
            Dim tempStr As String = Trim(cmdPrintSetup.ExecuteScalar)
            cmdPrintSetup = Nothing
            GetPrintSetupEnvironment = tempStr
            Finally
            .close()
            End Try
        End With

    End Function

    ''' <summary>
    ''' Looks up U_Name for the trimmed user ID. Unlike GetPrintSetupEnvironment the result is not
    ''' trimmed, and a missing row yields Nothing rather than an empty string.
    ''' </summary>
    Public Function GetUserNameToCode(ByVal strUserCode As String) As String


        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()
            Dim cmdGetUserName As New OleDbCommand("Select U_Name From P_User Where U_ID=?", cn)
            cmdGetUserName.Parameters.Add(New OleDbParameter("@U_ID", Trim(strUserCode)))
            ' Only the query is guarded; a failure in .open above propagates to the caller. A
            ' query error is swallowed and turned into an empty string, so execution always
            ' reaches the Close below.
            Try
                GetUserNameToCode = cmdGetUserName.ExecuteScalar
            Catch ex As Exception
                GetUserNameToCode = ""
            End Try
            .Close()

        End With

    End Function

    ''' <summary>
    ''' Empties four list tables in one transaction. If any delete fails, for example on a
    ''' constraint, the error text is shown and all four deletions are undone together.
    ''' </summary>
    Public Sub ClearListMaster()

        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()

            Dim cmdClearListMaster As OleDbCommand
            ' In ADO.NET, once a transaction is pending on a connection, every command run on it
            ' must have its Transaction property set to that transaction, or execution throws.
            ' Each command below therefore assigns it before running.
            Dim trnsClearListMaster As OleDbTransaction = .BeginTransaction

            Try
                cmdClearListMaster = New OleDbCommand("Delete From P_TransportPoints", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing

                cmdClearListMaster = New OleDbCommand("Delete From P_ReceiptHead", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing
                cmdClearListMaster = New OleDbCommand("Delete From P_FormType", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing

                cmdClearListMaster = New OleDbCommand("Delete From P_Category", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing

                ' Commit runs only after all four deletes succeed. An exception from any earlier
                ' step skips straight to the Catch, so nothing is committed.
                trnsClearListMaster.Commit()
                MsgBox("All List Master Deleted Successfuly.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
                ' Rollback runs only after both message boxes are dismissed, so the transaction
                ' and its locks stay open while the dialogs are shown.
                trnsClearListMaster.Rollback()
            Finally
                ' Closing in Finally releases the connection on both the commit and the rollback
                ' paths.
                .close()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Deletes every row from the ledger table and the three tables listed after it, as one
    ''' transaction, using the same commit-or-rollback pattern as ClearListMaster.
    ''' </summary>
    Public Sub ClearLedgerMasterWithTransaction()

        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()

            Dim cmdClearListMaster As OleDbCommand
            Dim trnsClearListMaster As OleDbTransaction = .BeginTransaction

            Try
                cmdClearListMaster = New OleDbCommand("Delete From P_Ledgers", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing

                cmdClearListMaster = New OleDbCommand("Delete From P_LedgerAutoDetails", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing

                cmdClearListMaster = New OleDbCommand("Delete From P_LedgerTransaction", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing

                cmdClearListMaster = New OleDbCommand("Delete From P_TransactionHeads", cn)
                cmdClearListMaster.Transaction = trnsClearListMaster
                cmdClearListMaster.ExecuteNonQuery()
                cmdClearListMaster = Nothing

                trnsClearListMaster.Commit()
                MsgBox("All Ledger Master With Its Transaction Deleted Successfuly.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
                trnsClearListMaster.Rollback()
            Finally
                .close()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Empties the fee head table and P_FH_InVoucher together. Because both run in one transaction,
    ''' either both tables end up empty or neither changes.
    ''' </summary>
    Public Sub ClearFeeHeadMaster()

        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()

            Dim cmdClearFeeHeadMaster As OleDbCommand
            Dim trnsClearFeeHeadMaster As OleDbTransaction = .BeginTransaction

            Try
                cmdClearFeeHeadMaster = New OleDbCommand("Delete From P_FeeHeads", cn)
                cmdClearFeeHeadMaster.Transaction = trnsClearFeeHeadMaster
                cmdClearFeeHeadMaster.ExecuteNonQuery()
                cmdClearFeeHeadMaster = Nothing

                cmdClearFeeHeadMaster = New OleDbCommand("Delete From P_FH_InVoucher", cn)
                cmdClearFeeHeadMaster.Transaction = trnsClearFeeHeadMaster
                cmdClearFeeHeadMaster.ExecuteNonQuery()
                cmdClearFeeHeadMaster = Nothing

                trnsClearFeeHeadMaster.Commit()
                MsgBox("All Fee Head Master Deleted Successfuly.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
                trnsClearFeeHeadMaster.Rollback()
            Finally
                .close()
            End Try

        End With

    End Sub
    ''' <summary>
    ''' Empties the course table and its part, subject and required-document tables in a single
    ''' transaction. A failure in any delete restores all four.
    ''' </summary>
    Public Sub ClearCourseMaster()

        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()

            Dim cmdClearCourseMaster As OleDbCommand
            Dim trnsClearCourseMaster As OleDbTransaction = .BeginTransaction

            Try
                cmdClearCourseMaster = New OleDbCommand("Delete From P_Course", cn)
                cmdClearCourseMaster.Transaction = trnsClearCourseMaster
                cmdClearCourseMaster.ExecuteNonQuery()
                cmdClearCourseMaster = Nothing

                cmdClearCourseMaster = New OleDbCommand("Delete From P_Course_Part", cn)
                cmdClearCourseMaster.Transaction = trnsClearCourseMaster
                cmdClearCourseMaster.ExecuteNonQuery()
                cmdClearCourseMaster = Nothing

                cmdClearCourseMaster = New OleDbCommand("Delete From P_Course_Subject", cn)
                cmdClearCourseMaster.Transaction = trnsClearCourseMaster
                cmdClearCourseMaster.ExecuteNonQuery()
                cmdClearCourseMaster = Nothing

                cmdClearCourseMaster = New OleDbCommand("Delete From P_RequiredDocument", cn)
                cmdClearCourseMaster.Transaction = trnsClearCourseMaster
                cmdClearCourseMaster.ExecuteNonQuery()
                cmdClearCourseMaster = Nothing

                trnsClearCourseMaster.Commit()
                MsgBox("All Course Master Deleted Successfuly.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
                trnsClearCourseMaster.Rollback()
            Finally
                .close()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Deletes rows whose SessionCode falls in the inclusive range SessionCodeFrom..SessionCodeTo
    ''' from six tables. Byte parameters limit codes to 0–255, and the values are concatenated into
    ''' the SQL as plain numbers. If From is greater than To, nothing matches, yet the commit still
    ''' succeeds and the success message appears.
    ''' </summary>
    Public Sub DeleteFixedTransactionOfSession(ByVal SessionCodeFrom As Byte, ByVal SessionCodeTo As Byte)

        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()

            Dim cmdDeleteSession As OleDbCommand
            Dim trnsDeleteSession As OleDbTransaction = .BeginTransaction

            Try
                ' Example: From=3, To=5 produces "SessionCode>=3 And SessionCode<=5", removing
                ' sessions 3, 4 and 5 from P_Installment.
                cmdDeleteSession = New OleDbCommand("Delete From P_Installment Where SessionCode>=" & SessionCodeFrom & " And SessionCode<=" & SessionCodeTo & " ", cn)
                cmdDeleteSession.Transaction = trnsDeleteSession
                cmdDeleteSession.ExecuteNonQuery()

                cmdDeleteSession = New OleDbCommand("Delete From P_AmountInFH Where SessionCode>=" & SessionCodeFrom & " And SessionCode<=" & SessionCodeTo & " ", cn)
                cmdDeleteSession.Transaction = trnsDeleteSession
                cmdDeleteSession.ExecuteNonQuery()

                cmdDeleteSession = New OleDbCommand("Delete From P_FormSale Where SessionCode>=" & SessionCodeFrom & " And SessionCode<=" & SessionCodeTo & " ", cn)
                cmdDeleteSession.Transaction = trnsDeleteSession
                cmdDeleteSession.ExecuteNonQuery()

                cmdDeleteSession = New OleDbCommand("Delete From P_Session Where SessionCode>=" & SessionCodeFrom & " And SessionCode<=" & SessionCodeTo & " ", cn)
                cmdDeleteSession.Transaction = trnsDeleteSession
                cmdDeleteSession.ExecuteNonQuery()

                ' Detail rows are found through a subquery on P_ReceiptVoucher, so this statement
                ' must run before the voucher headers are deleted on the next statement. Otherwise
                ' the subquery would match nothing and the type-112 details would be left behind.
                ' Only type 112 is filtered on both sides.
                cmdDeleteSession = New OleDbCommand("Delete From P_ReceiptVoucherDetails Where V_Type=112 And V_No In (Select V_No From P_ReceiptVoucher Where V_Type=112 And SessionCode>=" & SessionCodeFrom & " And SessionCode<=" & SessionCodeTo & ") ", cn)
                cmdDeleteSession.Transaction = trnsDeleteSession
                cmdDeleteSession.ExecuteNonQuery()

                ' Header deletion covers every V_Type in the session range, not just 112, while
                ' only the type-112 details were removed above.
                cmdDeleteSession = New OleDbCommand("Delete From P_ReceiptVoucher Where SessionCode>=" & SessionCodeFrom & " And SessionCode<=" & SessionCodeTo & " ", cn)
                cmdDeleteSession.Transaction = trnsDeleteSession
                cmdDeleteSession.ExecuteNonQuery()

                ' All six deletes commit together. Any failure rolls back every one, including the
                ' P_Session rows deleted earlier.
                trnsDeleteSession.Commit()
                MsgBox("Records Regarding Session Deleted Successfuly.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
                trnsDeleteSession.Rollback()
            Finally
                .close()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Deletes everything tied to registration numbers in the inclusive range RegNoFrom..RegNoTo
    ''' across fifteen DELETE statements in one transaction. For example, 1001 to 1003 removes
    ''' students 1001, 1002 and 1003 from each table. A reversed range matches nothing but still
    ''' reports success.
    ''' </summary>
    Public Sub DeleteRecordOfStudent(ByVal RegNoFrom As Long, ByVal RegNoTo As Long)

        Dim cn As Object = New OleDbConnection
        With cn

            .ConnectionString = ConString
            .open()

            Dim cmdDeleteStudent As OleDbCommand
            Dim trnsDeleteStudent As OleDbTransaction = .BeginTransaction

            Try

                ' Each student table is filtered directly on Registration_No. The voucher and
                ' refund tables further down need subqueries because their detail rows are keyed
                ' by V_No.
                cmdDeleteStudent = New OleDbCommand("Delete From P_Student Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_StudentInPart Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_DSSInfoOfStudent Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_AcademicBackground Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_Concession Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_DocumentsSubmitted Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_AdditionalCharges Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_FeeAdjustment Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_TransportAllowance Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                ' Detail rows of V_Type 101 whose V_No belongs to a fee voucher in the range are
                ' removed here. The subquery reads P_FeeVoucher, so both detail deletes must come
                ' before the header delete that follows them.
                cmdDeleteStudent = New OleDbCommand("Delete From P_FeeVoucherDetails Where V_Type=101 And V_No In (Select V_No From P_FeeVoucher Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & ") ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                ' Repeats the previous statement for V_Type 102. The subquery does not filter
                ' P_FeeVoucher by type, so it matches any voucher number in the range.
                cmdDeleteStudent = New OleDbCommand("Delete From P_FeeVoucherDetails Where V_Type=102 And V_No In (Select V_No From P_FeeVoucher Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & ") ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                ' Header rows are removed only after both detail passes have used them to find
                ' their V_No values.
                cmdDeleteStudent = New OleDbCommand("Delete From P_FeeVoucher Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                ' Type-103 refund details are matched through P_RefundVoucher, so this statement
                ' must come before the refund voucher deletion on the next statement.
                cmdDeleteStudent = New OleDbCommand("Delete From P_RefundAgainstDetails Where V_Type=103 And V_No In (Select V_No From P_RefundVoucher Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & ") ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_RefundVoucher Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_SubjectsChoosen Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_TransferCertificate Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                cmdDeleteStudent = New OleDbCommand("Delete From P_CharacterCertificate Where Registration_No>=" & RegNoFrom & " And Registration_No<=" & RegNoTo & " ", cn)
                cmdDeleteStudent.Transaction = trnsDeleteStudent
                cmdDeleteStudent.ExecuteNonQuery()

                ' Commit runs after all fifteen statements succeed. An exception in any of them
                ' goes to the Catch, which rolls back every student-related deletion made so far.
                trnsDeleteStudent.Commit()
                MsgBox("Records Regarding Studens Deleted Successfuly.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Deletion Error. Transaction Not Accepted.", MsgBoxStyle.Critical)
                trnsDeleteStudent.Rollback()
            Finally
                ' The connection closes here whether the transaction was committed or rolled back.
                .close()
            End Try

        End With

    End Sub


End Module
