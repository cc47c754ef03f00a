' Declares the field side of the admission form: the designer-managed controls, a permission
' object created with each instance, and private state kept for printing and education details.
' Option Strict Off lets the Object-typed field below be used with late binding. The constructor
' builds the controls through InitializeComponent, and Dispose releases the component container
' before the base form disposes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports DatabaseLibrary
Imports OBREVEXMarksSheetPrint.PrintMarksSheet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdmission
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers with Handles clauses on these controls attach when the
    ''' fields are assigned, which happens during InitializeComponent.
    ''' </summary>
    Friend WithEvents cmdMarksSheetInfo As System.Windows.Forms.Button
    Friend WithEvents cmbEnrollmentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmbSemester As System.Windows.Forms.ComboBox
    Friend WithEvents lblSemester As System.Windows.Forms.Label
    Friend WithEvents chkLinked As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbFormType As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbYesNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbPreSchool As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtStudCast As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtAadhaarNo As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtNAD As System.Windows.Forms.TextBox
    Friend WithEvents CmbSub1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CmbSub6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents CmbSub5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents CmbSub4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents CmbSub3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents CmbSub2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label

    ''' <summary>
    ''' Being a field initializer, this gives each form instance its own permission object before
    ''' the constructor body calls InitializeComponent.
    ''' </summary>
    Dim Perm As PermissionOnCCC = New PermissionOnCCC(110)

    ''' <summary>
    ''' Public, so code that opens the form can set these before showing it; nothing here limits
    ''' their values, though Byte itself allows only 0 through 255.
    ''' </summary>
    Public byteOperation As Byte
    Public lngRegistrationNumber As Long

    Dim tmpCCode As String
    Dim tmpEnrollType As String
    Dim AdmissionRestrict As Boolean

    Dim tmpFirstItem As String

    ''' <summary>
    ''' Class-level Dim fields elsewhere here are private too, since Dim defaults to Private.
    ''' </summary>
    Private FormTypeCode As String
    Private FormPrefix As String

    'Print Form Details........
    'Part of print
    Dim vP_Occupation As String
    Dim vP_Designation As String
    Dim vP_Addressas As String
    Dim vP_Location As String
    Dim vP_City As String
    ''' <summary>
    ''' Typed Object unlike its neighbours, so any value can be stored and member calls on it bind
    ''' at run time.
    ''' </summary>
    Dim vP_State As Object
    Dim vPIN As String
    Dim vP_ContactNo1 As String
    Dim vP_ContactNo2 As String

    Dim vMediaToLearn As String
    Dim vPreviousSchool As String

    Dim vAnnualIncome As Long

    'Education Info
    'Education Info-10
    Dim vExamination10 As String
    ''' <summary>
    ''' Short fields hold -32768 through 32767; assigning a larger year or mark raises an overflow.
    ''' </summary>
    Dim vInYear10 As Short
    Dim vBoard10 As String
    Dim vSubject10 As String
    Dim vRollNumber10 As String
    Dim vTotMarks10 As Short
    Dim vObtMarks10 As Short
    'Education Info-12
    Dim vExamination12 As String
    Dim vInYear12 As Short
    Dim vBoard12 As String
    Dim vSubject12 As String
    Dim vRollNumber12 As String
    Dim vTotMarks12 As Short
    Dim vObtMarks12 As Short
    'Education Info-UG
    Dim vExaminationUG As String
    Dim vInYearUG As Short
    Dim vBoardUG As String
    Dim vSubjectUG As String
    Dim vRollNumberUG As String
    Dim vTotMarksUG As Short
    Dim vObtMarksUG As Short

    ''' <summary>
    ''' Without this call none of the WithEvents controls would exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no container-owned components, so the
        ' check avoids a null reference; it runs only on an explicit Dispose, not from a
        ' finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in every case so the base form releases its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
