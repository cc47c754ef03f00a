' Declares the receipt voucher form's state fields, a constructor that builds the designer
' controls, and a Dispose override that releases the designer's component container before the
' base form cleans up.
Option Strict Off
Imports MidetecTools.cTools
Imports SelvoRix.CommonBLL
Imports MidetecBackOffice.clsGeneral
Imports System.Data.SqlClient
Imports System.Transactions
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReceiptVoucher
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public byteOperation As Byte
    Public lngVoucherNumber As Long
    ''' <summary>
    ''' Created with the argument 800 as a field initializer, so it exists before the constructor
    ''' body runs.
    ''' </summary>
    Private Perm As DatabaseLibrary.PermissionOnCCC = New DatabaseLibrary.PermissionOnCCC(800)
    Private CreateTimeStamp As Date
    Private strCourseCode As String
    Private bytePartSeqNo As Byte
    Private byteSessionCode As Byte
    Private strUserCode As String
    Private strUserName As String
    Private byteV_TYPE As Byte
    Private lngNewVNo As Long      ''used for newly created Voucher number.
    Private dblPrice As Double
    Private strFormTypeCode As String
    Private strIsInterviewApplicable As String
    Private strFormNoPrefix As String

    Private WantChange As Boolean
    Private Page As Long
    Private intRow As Single

    Private MyFont As Font

    ''variables to set the definitions for printing
    Private LineNo As Single, LinePerPage As Single, YCo_ordinate As Single
    Private LeftMarg As Single, RightMarg As Single
    Private HeightOfNextLine As Single

    ''' <summary>
    ''' A new StringFormat for each form instance; nothing here sets its alignment.
    ''' </summary>
    Private RightAline As New StringFormat
    Private Section As Byte
    Private prnMod As Byte
    Private dtDOB As Date
    Private ChalanAmt As Double
    Private IsPrintChallan As Boolean

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so they exist only after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not from the finalizer, and only
        ' when the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
