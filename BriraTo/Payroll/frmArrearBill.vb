' Holds the state for a payroll bill form: bill options, column positions and head IDs for the
' grid, print-layout values and the WithEvents controls. The constructor builds the controls
' through InitializeComponent, and Dispose releases the components container before the base form.
' The printing fields are shared across a print run, so their values carry over from one page to
' the next until they are reset.
Imports DatabaseLibrary
Imports CommonLibrary
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArrearBill
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public, so a caller can set it before the form is shown; Byte limits it to 0 through 255.
    ''' </summary>
    Public byteOperation As Byte
#Region " /* Constants and Variables. */ "
    '/* Private Variables Declaration .. */
    Private Perm As New PermissionOnCCC(940)
    ''' <summary>
    ''' Byte is enough for a month number, while the year needs Integer.
    ''' </summary>
    Private mn As Byte
    Private yr As Integer

    ''' <summary>
    ''' Plain Boolean fields start as False, so every flag in this region is off until code sets it.
    ''' </summary>
    Private WantChange As Boolean

    ''' <summary>
    ''' Stays False until code sets it, so handlers that fire while the form is loading can check
    ''' it.
    ''' </summary>
    Private IsFormLoded As Boolean
    Private IsAttSheetRequiredRefress As Boolean 'this for when we calculate gpf. attsheet should be refreshed again for new value..
    ''' <summary>
    ''' A String field starts as Nothing, not an empty string, until a value is assigned.
    ''' </summary>
    Private NewBillID As String

    '/* For PrintSetUp & Report ...
    Dim prnObj As New PrintReport
    ''' <summary>
    ''' A Long page counter, which keeps its value across pages of one print run until reset.
    ''' </summary>
    Private Page As Long
    ''' <summary>
    ''' Declared without New, so both fonts are Nothing until assigned and must be set before
    ''' drawing.
    ''' </summary>
    Private MyFont, MyTempFont As Font

    ''' <summary>
    ''' The four section flags are separate Booleans, so more than one section can be marked at the
    ''' same time.
    ''' </summary>
    Private IsReportHeader As Boolean
    Private IsPageHeader As Boolean
    Private IsReportFooter As Boolean
    Private IsPageFooter As Boolean

    ''' <summary>
    ''' These Single values share units with the drawing coordinates, and YCo_ordinate moves down
    ''' the page as each line is printed.
    ''' </summary>
    Private LinePerPage As Single
    Private YCo_ordinate As Single
    Private LeftMarg As Single
    Private RightMarg As Single
    Private HeightOfNextLine As Single

    ''' <summary>
    ''' With As New on several names, VB creates a separate StringFormat for each, so changing one
    ''' alignment does not affect the others.
    ''' </summary>
    Private LeftAline, CenterAline, RightAline As New StringFormat

    Private RepSection As Byte
    ''' <summary>
    ''' Declared with no As clause, so its static type is Object and calls made through it are late
    ''' bound.
    ''' </summary>
    Private MyConnG = New OleDb.OleDbConnection
    Private strCond As String
    Private strFixCond As String

    ''' <summary>
    ''' A Byte code for alignment, limited to 0 through 255.
    ''' </summary>
    Private AligmentPara As Byte

    ''' <summary>
    ''' The two Y values and VLine_X give the start, end and position of the column divider lines.
    ''' </summary>
    Private VLine_Y1 As Single
    Private VLine_Y2 As Single
    Private VLine_X As Single      '/* verticle line for column devider.
    Private VLine_XL As Single     '/* for last verticle line .
    ''' <summary>
    ''' Bounds of 5 give six elements, indexes 0 through 5, so a page total can be kept for up to
    ''' six columns.
    ''' </summary>
    Private PGTot(5) As Double

    Private strPrintSetupSource As String

    ''' <summary>
    ''' Byte caps the ratio at 255; values above that raise an overflow.
    ''' </summary>
    Private PrnPixelRatioX As Byte
    Private NormalFontSize As Integer
    Private NormalFontFace As String

    ''' <summary>
    ''' Dim at class level makes these private fields, shared by every method of the form.
    ''' </summary>
    Dim iRR, iCC As Integer
    Dim strTemp As String
    Dim intTemp As Integer
    ''' <summary>
    ''' Each head ID string below is paired with the column index field of the same kind, from
    ''' iColGPF to iColEPF.
    ''' </summary>
    Private strNetAmtHeadID As String
    Private strIncomeTaxHeadID As String
    Private strGPFHeadID As String
    Private strCashHeadID As String
    Private strEduCessID As String
    Private strTotTaxID As String
    Private strEPFID As String

    ''' <summary>
    ''' Integer fields start at 0, which is also a valid column index, so 0 does not mean "not
    ''' found".
    ''' </summary>
    Private iColGPF As Integer
    Private iColTax As Integer
    Private iColCash As Integer
    Private iColNetAmt As Integer
    Private iColEduCess As Integer
    Private iColTotTax As Integer
    Private iColEPF As Integer
    Private dblAmt As Double
    Private mCol As Integer
    ''' <summary>
    ''' Like the other Dim fields, this is private and starts as False.
    ''' </summary>
    Dim flgMonthBrk As Boolean
    ''' <summary>
    ''' Starts as Nothing; no instance exists until code assigns one.
    ''' </summary>
    Dim frmObjEmpList As frmEmployeeList
    Dim chkTotAmt As Double
#End Region
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run before any control field below is used, because until then they
    ''' are all Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '//This call is required by the Windows Form Designer.
        InitializeComponent()

        '//Add any initialization after the InitializeComponent() call

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; on a finalizer call only
        ' the base cleanup runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases, so the base form always cleans up its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' An ActiveX grid wrapper; its cells are accessed through the control's own members, not a
    ''' DataGridView.
    ''' </summary>
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents grpOparation As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperation As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets this PrintDocument's page events be handled with Handles clauses, where
    ''' drawing uses the layout fields above.
    ''' </summary>
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents cmbReferenceID As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOldBill As System.Windows.Forms.RadioButton
    Friend WithEvents rbNewBill As System.Windows.Forms.RadioButton
    Friend WithEvents grpBillInformation As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdShowBill As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbArrearFormatID As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtBillFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtBillTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPostToGPF As System.Windows.Forms.Label
    Friend WithEvents dtPostToGPFTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPostFromGPF As System.Windows.Forms.Label
    Friend WithEvents dtPostToGPFFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtBillTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtPostingComments As System.Windows.Forms.TextBox
    Friend WithEvents lblPostingComments As System.Windows.Forms.Label
    Friend WithEvents lblPostOn As System.Windows.Forms.Label

    Friend WithEvents dtPostOn As System.Windows.Forms.DateTimePicker

    Friend WithEvents cmdSelectEmp As System.Windows.Forms.Button

    Friend WithEvents cmdGPFCalc As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPrintPreview As System.Windows.Forms.Button
    Friend WithEvents cmdPageSetting As System.Windows.Forms.Button
    Friend WithEvents cmdPrintReport As System.Windows.Forms.Button
    Friend WithEvents chkMonthDetails As System.Windows.Forms.CheckBox
    Friend WithEvents dtAsPerPay As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbNetAmtPer As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents rdbNetAmtRs As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtNetAmtPer As System.Windows.Forms.TextBox
    Friend WithEvents txtNetAmtRs As System.Windows.Forms.TextBox
    Friend WithEvents rdbNetAmtMonth As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rdbPayBand As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBasicPay As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSedExcel As System.Windows.Forms.Button
    Friend WithEvents cmbDistField As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSrTo As System.Windows.Forms.TextBox
    Friend WithEvents txtSrFrom As System.Windows.Forms.TextBox
    Friend WithEvents chkRoundTen As System.Windows.Forms.CheckBox
    Friend WithEvents eduCessPan As System.Windows.Forms.Panel
    Friend WithEvents txtEduCess As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkRemDecVal As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Like every control here, this is Nothing until InitializeComponent creates it.
    ''' </summary>
    Friend WithEvents chkRestAmtToGPF As System.Windows.Forms.CheckBox
#End Region
End Class
