Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Partial Public Class frmArrearBill
    Inherits System.Windows.Forms.Form

End Class
