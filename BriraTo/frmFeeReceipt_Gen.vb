<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFeeReceipt_Gen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public byteOperation As Byte
    Public lngVoucherNumber As Long
    Public lngRegistrationNumber As Long
    ''' <summary>
    ''' Field initializers run before the constructor body, so this object is built before
    ''' InitializeComponent, once for every new form.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(150)
    ''' <summary>
    ''' One As clause types every name in the list, so all four are Double.
    ''' </summary>
    Private TotalConcessionAmt, TotChargableAmt, TotPaidAmt, DipositingAmt As Double
    Private byteSessionCode As Byte, strUserCode As String
    'Printing Related
    Private Page As Long 'Page Number Count'
    Private intRow As Single  'Grid in Row fashion'
    ''' <summary>
    ''' The font is not added to components, so the Dispose override does not release it.
    ''' </summary>
    Private MyFont As Font
    Private IsReportHeader As Boolean 'If this is true then the report header is printed '
    'Report Header is printed only for the first page '
    Private IsPageHeader As Boolean 'If this is true then the page header is printed '
    'Report Footer is printed only for the last page '
    Private IsReportFooter As Boolean 'If this is true then the report footer is printed '
    'Page Footer is printed at the bottom of the page '
    Private IsPageFooter As Boolean 'If this is true then the page footer is printed '
    'Other Variables'
    Private LineNo As Single, LinePerPage As Single  'Row numbers of a printed line and number of rows per page '
    ''' <summary>
    ''' All four names are Single, not just the last.
    ''' </summary>
    Private YCo_ordinate, LeftMarg, RightMarg, HeightOfNextLine As Single 'For setting the column of flexgrid on printing'
    Private RightAline As New StringFormat  'Sets right alignment value for a column of grid 
    Private Section As Byte 'Section Counter 0-Zero for reportheader,1-for PageHeader,2-for Detail,3-for Report Footer and 4-for Page Footer
    ''' <summary>
    ''' All five names are Single.
    ''' </summary>
    Private YDetailsStart, YDetailsEnd, XAdd1, XAdd2, PrnSrNo As Single
    ''' <summary>
    ''' Date is a value type, so an unset value is Date.MinValue, never Nothing.
    ''' </summary>
    Private CreateTimeStamp As Date
    Private strCourseCode As String
    ''' <summary>
    ''' All four share the Byte type, so each holds only 0 to 255; a larger value fails to convert
    ''' unless overflow checks are turned off.
    ''' </summary>
    Private bytePartSeqNo, NextInstallmentNo, byteInstallmentNoTo, byteInstallmentNoFrom As Byte
    Private tmpFlag As Boolean
    Private byteV_TYPE As Byte
    Private lngNewVNo As Long
    Private prnMod As Byte  '1.Monthly  2.Quaterly  3.Yearly  4.Course Fee  5.Term End Exm
    Private WantChange As Boolean  'to view buttons while changing the rec/ghalan
    ''' <summary>
    ''' Like CreateTimeStamp, this is Date.MinValue until assigned.
    ''' </summary>
    Private dtDOB As DateTime
    Private ChalanAmt As Double
    Private IsPrintChallan As Boolean

    ''' <summary>
    ''' All three names are String.
    ''' </summary>
    Private sub1, sub2, subject As String

    ''' <summary>
    ''' InitializeComponent must run before any control field is used; until then every Friend
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call; components can still
        ' be Nothing if the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form must always be disposed, whatever the branch above did.
        MyBase.Dispose(disposing)
    End Sub

End Class
