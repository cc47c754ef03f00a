' Declares the controls of a Windows Forms window and the class-level state used when drawing
' printed pages. The controls include ActiveX flex grids, a data grid view with fixed text
' columns, selection combo boxes, sort radio buttons, print buttons and a PrintDocument. The state
' tracks the page number, fonts, margins, the current vertical position and text alignment
' formats. The constructor builds every control through InitializeComponent, and Dispose releases
' the designer's component container before the base form cleans up.
Imports ADODB
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports OBREVEXMarksSheetPrint.clsMarks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNominalRollEmprove
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets event handlers elsewhere in the class attach to them
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    ''' <summary>
    ''' The flex grids are ActiveX controls hosted through their Ax wrappers, so they need the COM
    ''' component registered on the machine.
    ''' </summary>
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents txtCourseName As System.Windows.Forms.TextBox
    Friend WithEvents cmbCourseCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grpSort As System.Windows.Forms.GroupBox
    Friend WithEvents rdbRoll As System.Windows.Forms.RadioButton
    Friend WithEvents rdbStudName As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEnrollment As System.Windows.Forms.RadioButton
    Friend WithEvents CmbCPart As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPrintPreview As System.Windows.Forms.Button
    Friend WithEvents cmdPageSetting As System.Windows.Forms.Button
    Friend WithEvents cmdPrintReport As System.Windows.Forms.Button
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Printing is driven through this PrintDocument, whose page events use the layout fields
    ''' declared below.
    ''' </summary>
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents chkMotherName As System.Windows.Forms.CheckBox
    Friend WithEvents GridCat As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents GridSubject As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents chkNextPage As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRegNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDelFromList As System.Windows.Forms.Button
    Friend WithEvents cmdAddToList As System.Windows.Forms.Button
    Friend WithEvents lstSubject As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The columns declared below belong to this data grid view; each is a plain text column.
    ''' </summary>
    Friend WithEvents DGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Gender As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MotherName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SeqNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Reg_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stud_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents F_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Enroll_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Roll_no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subject_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNoCP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbReferenceID As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOldBill As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbNewBill As System.Windows.Forms.RadioButton
    Friend WithEvents cmdShowBill As System.Windows.Forms.Button
    Friend WithEvents lblSemester As System.Windows.Forms.Label
    Friend WithEvents cmbSemester As System.Windows.Forms.ComboBox

    Public ByteOperation As Byte
    ''' <summary>
    ''' Field initializers like this one run once per form instance, before the constructor body
    ''' calls InitializeComponent.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(910)

    '--- CLASS-LEVEL VARIABLES ---
    '----------------------------
    Private prnObj As New CommonLibrary.PrintReport
    ''' <summary>
    ''' The page counter and fonts persist between page events, so the values left by one printed
    ''' page carry into the next.
    ''' </summary>
    Dim Page As Long, MyFont As Font, MyTempFont As Font
    Dim IsReportHeader As Boolean, IsPageHeader As Boolean
    Dim IsReportFooter As Boolean, IsPageFooter As Boolean

    ''' <summary>
    ''' Coordinates and margins are Single to match the floating-point drawing units of
    ''' System.Drawing.
    ''' </summary>
    Dim LinePerPage As Single, YCo_ordinate As Single
    Dim LeftMarg As Single, RightMarg As Single
    Dim HeightOfNextLine As Single

    ''' <summary>
    ''' The three StringFormat objects are created once per form and reused for every draw call;
    ''' their alignment is not set here, so they start with default near alignment.
    ''' </summary>
    Dim LeftAline As StringFormat = New StringFormat
    Dim CenterAline As StringFormat = New StringFormat
    Dim RightAline As StringFormat = New StringFormat
    Dim RepSection As Byte
    Dim strCond As String, strFixCond As String
    Dim AligmentPara As Byte, PrnPixelRatioX As Byte
    Dim NormalFontSize As Integer, NormalFontFace As String, strPrintSetupSource As String
    Dim VLine_Y1 As Single, VLine_Y2 As Single, VLine_X As Single, VLine_XL As Single
    ''' <summary>
    ''' These row, column and vertical-position values are kept at class level so drawing can
    ''' continue across page boundaries.
    ''' </summary>
    Dim iRR As Integer, iCC As Integer, tmpCurY As Integer
    Dim strStudStatus As String
    Dim strStudStatusForPrint As String
    Dim TotNoOfPapers As Integer
    Dim PartCSeqNo As Byte
    Dim SessionCode As Byte

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since it is what creates and
    ''' wires up the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing when the designer created no components needing disposal,
        ' so it is checked before use.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs whether or not disposing is True, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
