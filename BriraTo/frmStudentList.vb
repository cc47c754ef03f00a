' Holds the designer-side part of a student list form: the Windows Forms controls it declares, two
' form-level fields, a constructor that builds the layout, and disposal of the component
' container.
Option Explicit On
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStudentList
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers in the rest of the class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lstSubjects As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkContinue As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeft As System.Windows.Forms.CheckBox
    Friend WithEvents chkComplete As System.Windows.Forms.CheckBox
    Friend WithEvents chkFail As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEnrollmentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbCourseCodeG As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cmbPartG As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtCourseDescriptionG As System.Windows.Forms.TextBox
    Friend WithEvents cmbStudentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents isFeeSubmitted As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A Byte holds only 0 to 255, so assigning a value outside that range raises an overflow
    ''' error.
    ''' </summary>
    Dim SessionCode As Byte
    Dim strCond As String

    ''' <summary>
    ''' Any code added here should come after InitializeComponent, where the designer sets up the
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only during an explicit Dispose, not finalization, and the
        ' check guards against a form that never created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs so the form's own resources are released either way.
        MyBase.Dispose(disposing)
    End Sub
End Class
