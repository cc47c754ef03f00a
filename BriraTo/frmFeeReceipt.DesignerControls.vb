Imports SelvoRix
Partial Public Class frmFeeReceipt
    Inherits System.Windows.Forms.Form
#Region "Designer Controls"
#End Region
End Class
