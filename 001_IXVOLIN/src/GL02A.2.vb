Imports System.Data.SqlClient
Imports RptGl
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class GL02A
    Inherits System.Windows.Forms.Form

#Region "Designer"

#End Region

End Class
