' Declares one part of the partial form class frmNominalRole: its constructor, its disposal, the
' controls it shows and the form-level fields its code shares. The constructor only calls
' InitializeComponent, which creates and lays out the controls. Each control is a Friend
' WithEvents field, so handlers declared with Handles clauses are attached whenever the field is
' assigned. Dispose releases the designer's component container and then hands off to the base
' Form. The remaining fields hold selection values, a permission object built when the form is
' constructed, and printing settings that persist for the form's lifetime.
Imports ADODB
Imports excel = Microsoft.Office.Interop.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNominalRole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as Perm and prnObj run before this body, so they already exist when
    ''' InitializeComponent runs. Code that touches any WithEvents control must run after this call,
    ''' because until then every control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when Dispose is reached from a finalizer, and managed objects must
        ' not be touched then. components is Nothing when no designer component needed a
        ' container, so the check avoids a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call is made in both branches, so the base Form always releases its window handle
        ' and child controls, even during finalization.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblHeading As System.Windows.Forms.Label
    ''' <summary>
    ''' The FlexGrid controls are ActiveX wrappers, so they depend on the COM control being
    ''' registered on the machine; GridCat and GridSubject are the same type.
    ''' </summary>
    Friend WithEvents Grid As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents txtCourseName As System.Windows.Forms.TextBox
    Friend WithEvents cmbCourseCode As System.Windows.Forms.ComboBox

    Friend WithEvents grpSort As System.Windows.Forms.GroupBox
    Friend WithEvents rdbReg As System.Windows.Forms.RadioButton
    Friend WithEvents rdbStudName As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEnrollment As System.Windows.Forms.RadioButton
    Friend WithEvents CmbCPart As System.Windows.Forms.ComboBox
    Friend WithEvents txtNoCP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNoOP As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpPrintSetup As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPrintPreview As System.Windows.Forms.Button
    Friend WithEvents cmdPageSetting As System.Windows.Forms.Button
    Friend WithEvents cmdPrintReport As System.Windows.Forms.Button
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents on the PrintDocument lets its PrintPage and other events be bound with Handles
    ''' clauses, the same way the control fields are.
    ''' </summary>
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents chkMotherName As System.Windows.Forms.CheckBox
    Friend WithEvents GridCat As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents GridSubject As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMarksInfo3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarksInfo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarksInfo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNextPage As System.Windows.Forms.CheckBox

    Friend WithEvents grpForStudents As System.Windows.Forms.GroupBox
    Friend WithEvents rdbExStudent As System.Windows.Forms.RadioButton
    Friend WithEvents rdbRegular As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOldBill As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbReferenceID As System.Windows.Forms.ComboBox
    Friend WithEvents rbNewBill As System.Windows.Forms.RadioButton
    Friend WithEvents cmdShowBill As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpStudInfo As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelFromList As System.Windows.Forms.Button
    Friend WithEvents cmdAddToList As System.Windows.Forms.Button
    Friend WithEvents txtRegNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGrid As System.Windows.Forms.DataGridView
    Friend WithEvents chkFemaleFirst As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowRoll As System.Windows.Forms.CheckBox
    Friend WithEvents rdbPrivate As System.Windows.Forms.RadioButton
    Friend WithEvents lblSemester As System.Windows.Forms.Label
    Friend WithEvents cmbSemester As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAddAllStudents As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFormNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields are the columns of DGrid declared as named fields, so
    ''' code can refer to a column directly instead of looking it up by index or name.
    ''' </summary>
    Friend WithEvents Gender As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MotherName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SeqNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Reg_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stud_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents F_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Enroll_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Roll_no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkShowFormNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowRemark As System.Windows.Forms.CheckBox

    Public ByteOperation As Byte
    ''' <summary>
    ''' This is built once per form instance with a fixed argument during field initialization,
    ''' before the constructor body runs.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(910)
    Private ExamSeqId As Long
    ''' <summary>
    ''' Byte fields hold only 0 to 255, and assigning a larger or negative value raises an
    ''' OverflowException at run time; PartCSeqNo and SessionCode follow the same rule.
    ''' </summary>
    Private PartSeqNo As Byte
#Region "Variables for Printing and Headers etc."

    Private prnObj As New CommonLibrary.PrintReport() 'Printing Purpose
    ''' <summary>
    ''' The printing fields below live at form level, so any values set during one call stay in
    ''' place for later calls until code resets them.
    ''' </summary>
    Private Page As Long 'used for Duplicacy of Print Preview
    Private MyFont As System.Drawing.Font 'font used for printing
    Private MyTempFont As System.Drawing.Font 'font used for printing
    Private IsReportHeader As Boolean 'used to decide for Report Header
    Private IsPageHeader As Boolean 'used to decide for Page Header
    Private IsReportFooter As Boolean 'used to decide for Report Footer
    Private IsPageFooter As Boolean 'used to decide for Page Footer
    Private LinePerPage As Single 'line no. per page
    Private YCo_ordinate As Single 'Used to show the Y co-ordinate when we are printing the report
    Private LeftMarg As Single 'Left Margin for Printing
    Private RightMarg As Single 'Right Margin for Printing
    Private HeightOfNextLine As Single 'used to decide the height of next line
    ''' <summary>
    ''' Each StringFormat is a separate instance with default settings, so changing the alignment of
    ''' one leaves the other two unchanged.
    ''' </summary>
    Private LeftAline As New System.Drawing.StringFormat 'used for left alignment of text
    Private CenterAline As New System.Drawing.StringFormat 'used for center alignment of text
    Private RightAline As New System.Drawing.StringFormat 'used for right alignment of text
    Private RepSection As Byte
    ''' <summary>
    ''' In VB.NET both names in this declaration are typed String, not only the last one.
    ''' </summary>
    Private strCond, strFixCond As String
    Private AligmentPara As Byte
    Private PrnPixelRatioX As Byte
    Private NormalFontSize As Integer
    Private NormalFontFace As String
    Private strPrintSetupSource As String
#End Region
    ''' <summary>
    ''' At class level Dim declares a Private field, so these fields have the same access as the
    ''' Private fields above.
    ''' </summary>
    Dim VLine_Y1 As Single
    Dim VLine_Y2 As Single
    Dim VLine_X As Single
    Dim VLine_XL As Single
    Dim iRR As Integer
    Dim iCC As Integer
    Dim tmpCurY As Integer
    Dim strNominalRollType As String
    Dim PartCSeqNo As Byte
    Dim SessionCode As Byte
End Class
