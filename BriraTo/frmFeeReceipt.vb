' Declares the fields half of a Windows Forms partial class: the controls its designer half
' builds, and the form-level state that the form's event code keeps between calls. The constructor
' only runs InitializeComponent, so every WithEvents control exists once New returns and the
' handlers elsewhere in the class can use them. Fields without initializers start at their type
' defaults (zero, False, Nothing or an empty Date) until other code assigns them. Dispose releases
' the designer's component container before handing off to the base Form.
Imports DatabaseLibrary
Imports ADODB
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls Friend WithEvents lets Handles clauses in the class bind to them;
    ''' assigning a new instance to one of these fields moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' An AxHost wrapper around a COM grid control, so the form depends on that ActiveX control
    ''' being registered on the machine it runs on.
    ''' </summary>
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtStudentName As System.Windows.Forms.Label
    Friend WithEvents txtFatherName As System.Windows.Forms.Label
    Friend WithEvents txtCourse As System.Windows.Forms.Label
    Friend WithEvents txtSection As System.Windows.Forms.Label
    Friend WithEvents txtPart As System.Windows.Forms.Label
    Friend WithEvents txtDepositingAmt As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.Label
    Friend WithEvents txtInWord As System.Windows.Forms.Label
    Friend WithEvents txtConsession As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    ''' <summary>
    ''' The preview dialog renders PD by raising its PrintPage event once per page, so page-by-page
    ''' printing logic lives in that handler.
    ''' </summary>
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents PP As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents txtDepositedAmt As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtBallanceAmt As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCancelVoucher As System.Windows.Forms.Label
    Friend WithEvents lblInsMsg As System.Windows.Forms.Label
    Friend WithEvents cmbToInstallment As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbInstallment As System.Windows.Forms.ComboBox
    Friend WithEvents txtRegistrationNumber As System.Windows.Forms.TextBox
    Friend WithEvents dtVoucherDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtReceiptNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtVSrNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBookNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents rdbDD As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCheque As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCash As System.Windows.Forms.RadioButton
    Friend WithEvents grpTransMode As System.Windows.Forms.GroupBox
    Friend WithEvents dtDated As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCheqNo As System.Windows.Forms.Label
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents lblDated As System.Windows.Forms.Label
    Friend WithEvents cmbBankName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFavorof As System.Windows.Forms.ComboBox
    Friend WithEvents lblInFavor As System.Windows.Forms.Label
    Friend WithEvents lblRegularPrivate As System.Windows.Forms.Label
    Friend WithEvents ChkGenChalan As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdPrintChallan As System.Windows.Forms.Button
    Friend WithEvents txtChallanNo As System.Windows.Forms.TextBox
    Friend WithEvents rdbOnline As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Public so the code that opens the form can set these before showing it.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' Long in Visual Basic .NET is 64-bit, so voucher and registration numbers are not limited to
    ''' the Integer range.
    ''' </summary>
    Public lngVoucherNumber As Long
    Public lngRegistrationNumber As Long

    ''' <summary>
    ''' A field initializer, so one PermissionOnCCC instance is built per form, before the
    ''' constructor body runs.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(140)
    Dim TotalConcessionAmt As Double
    Dim TotChargableAmt As Double
    Dim TotPaidAmt As Double
    Dim DipositingAmt As Double

    ''' <summary>
    ''' Byte fields hold only 0 to 255; with the default integer overflow checks, assigning a value
    ''' outside that range raises an OverflowException.
    ''' </summary>
    Dim byteSessionCode As Byte
    Dim strUserCode As String
    'printing
    Dim Page As Long, intRow As Single, MyFont As Font, IsReportHeader As Boolean, IsPageHeader As Boolean
    Dim IsReportFooter As Boolean, IsPageFooter As Boolean, LineNo As Single, LinePerPage As Single
    Dim YCo_ordinate As Single, LeftMarg As Single, RightMarg As Single, HeightOfNextLine As Single
    ''' <summary>
    ''' A single StringFormat reused for drawing; until code sets its Alignment it uses the default
    ''' near alignment.
    ''' </summary>
    Dim RightAline As New StringFormat
    Dim Section As Byte
    Dim YDetailsStart As Single, YDetailsEnd As Single
    Dim XAdd1 As Single, XAdd2 As Single
    Dim PrnSrNo As Single
    ''' <summary>
    ''' Starts as DateTime.MinValue until assigned.
    ''' </summary>
    Dim CreateTimeStamp As DateTime


    Dim strCourseCode As String
    Dim bytePartSeqNo As Byte
    Dim NextInstallmentNo As Byte
    Dim byteInstallmentNoTo As Byte
    Dim byteInstallmentNoFrom As Byte
    Dim tmpFlag As Boolean
    Dim byteV_TYPE As Byte
    Dim lngNewVNo As Long
    Dim prnMod As Byte
    Dim WantChange As Boolean
    Dim dtDOB As Date
    'Chalan print details
    Dim ChalanAmt As Double
    ''' <summary>
    ''' False until set, so challan printing is off for a new form.
    ''' </summary>
    Dim IsPrintChallan As Boolean
    Dim sub1 As String
    Dim sub2 As String
    Dim subject As String

    ''' <summary>
    ''' Field initializers such as Perm and RightAline run before this body, so they already exist
    ''' when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no components to the container, and
        ' when disposing is False the call comes from the finalizer, where other managed objects
        ' should not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both paths so the base Form still releases its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
