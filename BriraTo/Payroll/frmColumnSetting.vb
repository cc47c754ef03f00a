''' <summary>
''' Pay heads that SqlStatement returns (PayHeadID, PH_Title, PH_SeqNo, IsPrintHeadTotal,
''' ColumnWidth, IsPrintInPayBill, PHHeadType, Expression), one row per head in PH_SeqNo order.
''' Column 5 ticks the heads a report shows and column 4 those it totals.
''' </summary>
Public Class frmColumnSetting
    Public SqlStatement As String

    Public Sub RefreshData()
        Dim Con As New OleDb.OleDbConnection(ConString)
        Con.Open()
        Dim Dr As OleDb.OleDbDataReader = New OleDb.OleDbCommand("Select * From (" & SqlStatement & ") H Order By PH_SeqNo", Con).ExecuteReader
        Dim Seen As New List(Of String)
        Grid.Rows.Clear()
        Do While Dr.Read
            Dim PayHeadID As String = Trim(Dr("PayHeadID"))
            If Not Seen.Contains(PayHeadID) Then
                Seen.Add(PayHeadID)
                Grid.Rows.Add(Dr("PH_SeqNo"), PayHeadID, Trim(Dr("PH_Title")), Dr("ColumnWidth"), Trim(Dr("IsPrintHeadTotal")) = "Y", Trim(Dr("IsPrintInPayBill")) = "Y", Trim(Dr("PHHeadType")), Trim(Dr("Expression")))
            End If
        Loop
        Con.Close()
    End Sub

    Private Sub frmColumnSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
