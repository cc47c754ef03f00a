''' <summary>
''' The MDI child that MDIParent1 shows at load and keeps at the back. It carries the start:
''' the licence first, then StartBehindLicence, which a test can call on its own.
''' </summary>
Public Class frmMenu

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a licence file SetLicenseEnv shows its message and ends the program.
        SetLicenseEnv()
        If Not StartBehindLicence() Then End
    End Sub

    ''' <summary>
    ''' Opens the database, logs a user on, reads the environment and disables the menus the user
    ''' may not use. False when there is no connection or the log-on is given up.
    ''' </summary>
    Public Function StartBehindLicence() As Boolean
        If Not OpenConnection() Then
            If ReSetConnectionString() = False OrElse Not OpenConnection() Then
                MsgBox("Fail to make connection to the Database Server.", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        If frmLogin.ShowDialog() <> DialogResult.OK Then Return False

        ReadEnvironment()
        ' The hint lists (DBH_) are loaded once here; the screens reload them only when
        ' ListHintRefresh is "Y".
        setDBHindsForAdmition()
        setDBHindsForVouchers()
        MDIParent1.BlockUnauthorisedServices()
        Return True
    End Function

    ''' <summary>
    ''' The current date (today, or the date last set when the policy is Manual), the session, the
    ''' financial year and the policies kept in P_EnvironmentSetup.
    ''' </summary>
    Public Sub ReadEnvironment()
        Dim SessionCode As String

        ' The forms give their date pickers a date as text (dtVoucherDate.Text = G__CUR_DATE). Mono's
        ' picker reads such a text only in its own format, dd-MMM-yyyy, so dates are written so.
        Dim Culture As Globalization.CultureInfo = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone(), Globalization.CultureInfo)
        Culture.DateTimeFormat.ShortDatePattern = "dd-MMM-yyyy"
        Threading.Thread.CurrentThread.CurrentCulture = Culture

        G__CUR_DATE_POLICY = GetEnvironment("Cur_Date_Policy")
        G__VOUCHER_DATE_POLICY = GetEnvironment("VoucherDtPolicy")
        G__VOUCHER_NUMBER_POLICY = GetEnvironment("VoucherNoPolicy")
        G__SHOWPRINTPREVIEW = GetEnvironment("ShowPrintPrev", G__CURRENT_UID)
        G__TRANSPORT_V_TYPE = Val(GetEnvironment("Trans_V_Type"))
        G__TRANSPORT_FEE_HEAD = GetEnvironment("Trans_FH_Code")
        If GetEnvironment("Admin_Lock_Date") <> "" Then G__ADMIN_LOCK_DATE = Decrypt_v1(GetEnvironment("Admin_Lock_Date"))

        ' SetEnvironment("Cur_Date") sets G__CUR_DATE, its cookie, lblDate and the financial year.
        If G__CUR_DATE_POLICY = "Manual" And GetEnvironment("Cur_Date") <> "" Then
            SetEnvironment("Cur_Date", GetEnvironment("Cur_Date"))
        Else
            SetEnvironment("Cur_Date", Format(Today, "dd-MMM-yyyy"))
        End If

        SessionCode = GetEnvironment("Cur_Session")
        If SessionCode <> "" Then
            G__CUR_SESSIONCODE = Decrypt_v1(SessionCode)
            G__CUR_SESSIONDESC = Trim(GetSessionDesciption(G__CUR_SESSIONCODE))
            IntactTool.AddCoockieEncripted("G__CUR_SESSIONCODE", Trim(G__CUR_SESSIONCODE))
            IntactTool.AddCoockieEncripted("G__CUR_SESSIONDESC", G__CUR_SESSIONDESC)
            lblSession.Text = "Academic Session : " & G__CUR_SESSIONDESC & " (" & G__CUR_SESSIONCODE & ")"
        End If
    End Sub

    ''' <summary>The menu's Exit: closes the connection and ends the program.</summary>
    Public Sub ExitPointFromSoftware()
        G__CONNECTION.Close()
        End
    End Sub
End Class
