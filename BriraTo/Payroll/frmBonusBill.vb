Option Explicit On
Imports CommonLibrary
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBonusBil
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. Until then every WithEvents
    ''' field below is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call if needed
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose. On the finalizer path (disposing
        ' False) they are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is always disposed, even when no component container was created.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This field initializer runs once per form instance, after MyBase.New and before
    ''' InitializeComponent.
    ''' </summary>
    Dim Perm As New DatabaseLibrary.PermissionOnCCC(950)
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until a value is assigned.
    ''' </summary>
    Dim NewBillID As String
    Dim prnObj As New PrintReport
    ''' <summary>
    ''' Long is 64-bit in VB.NET.
    ''' </summary>
    Dim Page As Long, MyFont As Font, MyTempFont As Font
    Dim IsReportHeader As Boolean, IsPageHeader As Boolean, IsReportFooter As Boolean, IsPageFooter As Boolean
    Dim LinePerPage As Single
    Dim YCo_ordinate As Single, LeftMarg As Single, RightMarg As Single, HeightOfNextLine As Single
    ''' <summary>
    ''' These formats are created once per form and shared by every draw call that uses them.
    ''' </summary>
    Dim LeftAline As New StringFormat, CenterAline As New StringFormat, RightAline As New StringFormat
    Dim RepSection As Byte ' 1:Single, 2:Double Section
    ''' <summary>
    ''' With no As clause this field is typed Object, so calls on it are late-bound.
    ''' </summary>
    Dim MyConnG = New OleDb.OleDbConnection()
    Dim strCond As String ' Variable to take the Condition 
    Dim strFixCond As String ' Variable to take the Fixc condition
    Dim AligmentPara As Byte
    ''' <summary>
    ''' PGTot(5) has six elements, indexes 0 to 5.
    ''' </summary>
    Dim VLine_Y1 As Single, VLine_Y2 As Single, VLine_X As Single, VLine_XL As Single, PGTot(5) As Double
    Dim strPrintSetupSource As String
    Dim PrnPixelRatioX As Byte '=1 printer DPI is greater than no. of pixel Per inch of display
    Dim NormalFontSize As Integer
    Dim NormalFontFace As String
    Dim iRR As Integer
    Dim iCC As Integer
    Dim strTemp As String
    Dim intTemp As Integer
    Dim dblAmt As Double
#End Region

End Class
