Imports DevExpress.Utils
Public Class GL07B

    Private Sub GL07B_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form re-enables the main menu's GL07B entry so the user can select it again.
        MainMenu.NavGL07B.Enabled = True

    End Sub

    Private Sub GL07B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = ReportCtl1.InitParameterTable("GL07B")
        Dim RptPara As New Hashtable
        ' The report gets the current accounting year as a string under the ACCYEAR key.
        RptPara.Add("ACCYEAR", ACC_YEAR.ToString)
        Dim rpt As New GL07B_Report
        ' The report control receives the parameter table, a new report instance and the parameter
        ' values together.
        ReportCtl1.InitReport(dt, rpt, "GL07B", RptPara)
    End Sub
End Class
