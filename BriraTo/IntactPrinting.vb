' Keeps page settings (paper size, orientation, margins) for each named document in the
' IntactPageSetupEnvironment table and applies them to a PrintDocument. The constructor starts
' from Letter defaults and replaces them with any stored row for the name. It then copies the
' result into the document's default page settings and binds page setup, preview and print dialogs
' to that same document. ShowPageSetupDialog reads the user's choices back into the fields and
' inserts or updates the row, so the next instance built for the same name starts from them.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Intact.IntactTools

Module IntactPrinting

    Public Class IntactPrinterSetup
        Public SetupFor As String 'Name of Document
        Private PageWidth As Integer '1/100th inch
        Private PageHeight As Integer '1/100th inch
        Private PaperKind As Integer 'paper size
        Private Landscape As Boolean 'Orientation landscape=1 potrate=0
        Private MarginLeft As Double '1/100th Inch
        Private MarginRight As Double '1/100th Inch
        Private MarginTop As Double '1/100th Inch
        Private MarginButtom As Double '1/100th Inch
        ''' <summary>
        ''' All three dialogs are given the PrintDocument passed to the constructor, so they share
        ''' its page and printer settings.
        ''' </summary>
        Private PGSetupDialog As PageSetupDialog
        Private PrnPreviewDialog As PrintPreviewDialog
        Private PrnDialog As PrintDialog

        Public Sub New(ByVal DocumentName As String, ByRef PrnDocument As PrintDocument)
            Dim pprSize As New PaperSize

            SetupFor = DocumentName
            ' Defaults are set before RestoreEnvironment so that a name with no stored row keeps
            ' them. 850 by 1100 hundredths of an inch is 8.5 by 11 inches, with half-inch side
            ' margins and one-inch top and bottom margins.
            PageWidth = 850
            PageHeight = 1100
            PaperKind = System.Drawing.Printing.PaperKind.Letter
            Landscape = False
            MarginLeft = 50
            MarginRight = 50
            MarginTop = 100
            MarginButtom = 100
            RestoreEnvironment(SetupFor)

            pprSize.RawKind = PaperKind
            pprSize.Width = PageWidth
            pprSize.Height = PageHeight

            PrnDocument.DefaultPageSettings.PaperSize = pprSize
            PrnDocument.DefaultPageSettings.Landscape = Landscape
            PrnDocument.DefaultPageSettings.Margins.Left = MarginLeft
            PrnDocument.DefaultPageSettings.Margins.Top = MarginTop
            PrnDocument.DefaultPageSettings.Margins.Right = MarginRight
            PrnDocument.DefaultPageSettings.Margins.Bottom = MarginButtom

            PGSetupDialog = New PageSetupDialog
            PGSetupDialog.Document = PrnDocument
            PGSetupDialog.AllowMargins = True
            PGSetupDialog.AllowOrientation = True
            PGSetupDialog.AllowPaper = True
            PGSetupDialog.AllowPrinter = True

            PrnPreviewDialog = New PrintPreviewDialog
            PrnPreviewDialog.Document = PrnDocument

            PrnDialog = New System.Windows.Forms.PrintDialog
            PrnDialog.Document = PrnDocument
            PrnDialog.AllowCurrentPage = True
            PrnDialog.AllowPrintToFile = True
            PrnDialog.AllowSelection = True
            PrnDialog.AllowSomePages = True


        End Sub

        ''' <summary>
        ''' Looks up the row whose SetupFor matches the trimmed SetupFor field and, if one exists,
        ''' overwrites the fields with its values; with no row the fields stay as they were. The
        ''' reader and connection are closed in Finally, but errors are not caught here and reach
        ''' the constructor's caller.
        ''' </summary>
        Private Sub RestoreEnvironment(ByVal strSetupFor As String)
            Dim cnEnv As Object = New OleDbConnection
            Dim cmdEnv As OleDbCommand
            Dim dtrEnv As OleDbDataReader

            cnEnv.ConnectionString = DatabaseLibrary.ConString
            Try
            cnEnv.Open()
            cmdEnv = New OleDbCommand("Select PaperWidth,PaperHeight,PaperKind,Landscape,MargineLeft,MargineRight,MargineTop,MargineButtom From IntactPageSetupEnvironment Where SetupFor=?", cnEnv)
            cmdEnv.Parameters.Add(New OleDbParameter("@SetupFor", Trim$(SetupFor)))
            dtrEnv = cmdEnv.ExecuteReader
            If dtrEnv.Read Then
                Me.SetupFor = strSetupFor
                ' Columns are read by position, so their order must match the Select list: width,
                ' height and kind as 16-bit integers, landscape as a byte, margins as doubles.
                PageWidth = dtrEnv.GetInt16(0)
                PageHeight = dtrEnv.GetInt16(1)
                PaperKind = dtrEnv.GetInt16(2)
                ' Landscape is stored as a byte where 1 means landscape; any other value reads as
                ' portrait.
                Landscape = IIf(dtrEnv.GetByte(3) = 1, True, False)
                MarginLeft = dtrEnv.GetDouble(4)
                MarginRight = dtrEnv.GetDouble(5)
                MarginTop = dtrEnv.GetDouble(6)
                MarginButtom = dtrEnv.GetDouble(7)
            End If
            Finally
                If dtrEnv IsNot Nothing Then dtrEnv.Close()
                cnEnv.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Writes the current fields for the trimmed SetupFor, with an insert when no row exists
        ''' yet and an update otherwise, inside a transaction on its own connection. A failure is
        ''' shown in two message boxes and rolled back rather than thrown, so the caller carries on
        ''' with the in-memory values.
        ''' </summary>
        Private Sub SaveEnvironment()
            Dim cnEnv As Object = New OleDbConnection
            Dim cmdEnv As OleDbCommand
            Dim Exist As Boolean
            Dim tnEnv As OleDbTransaction
            Dim objError As Exception

            cnEnv.ConnectionString = DatabaseLibrary.ConString
            cnEnv.open()

            If DatabaseLibrary.IsExistStrValue("IntactPageSetupEnvironment", "SetupFor", Trim$(SetupFor)) Then
                Exist = True
            Else
                Exist = False
            End If

            tnEnv = cnEnv.BeginTransaction

            Try
                If Exist = False Then
                    ' OleDb binds the ? placeholders by position, so parameters must be added in
                    ' the same order as the listed columns.
                    cmdEnv = New OleDbCommand("Insert Into IntactPageSetupEnvironment(SetupFor,PaperWidth,PaperHeight,PaperKind,Landscape,MargineLeft,MargineRight,MargineTop,MargineButtom) Values(?,?,?,?,?,?,?,?,?)", cnEnv)
                    cmdEnv.Parameters.Add(New OleDbParameter("@SetupFor", Trim$(SetupFor)))
                    cmdEnv.Parameters.Add(New OleDbParameter("@PaperWidth", PageWidth))
                    cmdEnv.Parameters.Add(New OleDbParameter("@PaperHeight", PageHeight))
                    cmdEnv.Parameters.Add(New OleDbParameter("@PaperKind", PaperKind))
                    ' Saved as 1 or 0, the same encoding RestoreEnvironment reads back.
                    cmdEnv.Parameters.Add(New OleDbParameter("@Landscape", IIf(Landscape = True, 1, 0)))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineLeft", MarginLeft))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineRight", MarginRight))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineTop", MarginTop))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineButtom", MarginButtom))
                Else
                    cmdEnv = New OleDbCommand("Update IntactPageSetupEnvironment Set PaperWidth=?, PaperHeight=?, PaperKind=?, Landscape=?, MargineLeft=?, MargineRight=?, MargineTop=?, MargineButtom=?  Where SetupFor=?", cnEnv)
                    cmdEnv.Parameters.Add(New OleDbParameter("@PaperWidth", PageWidth))
                    cmdEnv.Parameters.Add(New OleDbParameter("@PaperHeight", PageHeight))
                    cmdEnv.Parameters.Add(New OleDbParameter("@PaperKind", PaperKind))
                    cmdEnv.Parameters.Add(New OleDbParameter("@Landscape", IIf(Landscape = True, 1, 0)))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineLeft", MarginLeft))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineRight", MarginRight))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineTop", MarginTop))
                    cmdEnv.Parameters.Add(New OleDbParameter("@MargineButtom", MarginButtom))
                    ' SetupFor is added last here because it fills the placeholder in the Where
                    ' clause.
                    cmdEnv.Parameters.Add(New OleDbParameter("@SetupFor", Trim$(SetupFor)))
                End If
                cmdEnv.Transaction = tnEnv
                cmdEnv.ExecuteNonQuery()
                tnEnv.Commit()
            Catch objError
                MsgBox(objError.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                tnEnv.Rollback()
            End Try

            cnEnv.close()
        End Sub

        ''' <summary>
        ''' Only an OK result copies the dialog's settings into the fields and saves them; Cancel
        ''' leaves the fields and the table unchanged.
        ''' </summary>
        Public Sub ShowPageSetupDialog()
            If PGSetupDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                PageWidth = PGSetupDialog.PageSettings.PaperSize.Width
                PageHeight = PGSetupDialog.PageSettings.PaperSize.Height
                PaperKind = PGSetupDialog.PageSettings.PaperSize.Kind
                Landscape = PGSetupDialog.PageSettings.Landscape
                MarginLeft = PGSetupDialog.PageSettings.Margins.Left
                MarginRight = PGSetupDialog.PageSettings.Margins.Right
                MarginTop = PGSetupDialog.PageSettings.Margins.Top
                MarginButtom = PGSetupDialog.PageSettings.Margins.Bottom

                SaveEnvironment()
            End If
        End Sub

        Public Sub ShowPrintPreviewDialog()
            PrnPreviewDialog.ShowDialog()
        End Sub

        ''' <summary>
        ''' After OK, the settings chosen in the dialog are copied onto the document before Print,
        ''' so printing uses the printer and page range picked there.
        ''' </summary>
        Public Sub ShowPrintDialog()
            If PrnDialog.ShowDialog = DialogResult.OK Then
                PrnDialog.Document.PrinterSettings = PrnDialog.PrinterSettings
                PrnDialog.Document.Print()
            End If
        End Sub
    End Class

End Module
