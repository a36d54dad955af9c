''' <summary>
''' When the form loads, it passes ReportCtl1 the GL05F parameter table, a new GL05F_Report and
''' default year, month and branch values. When it closes, it enables MainMenu.NavGL05F.
''' </summary>
Public Class GL05F

    Private Sub GL05F_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL05F.Enabled = True
    End Sub

    Private Sub GL05F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim res As DataTable
        res = ReportCtl1.InitParameterTable("GL05F")

        Dim param As New Hashtable
        param.Add("@YEAR", ACC_YEAR.ToString)
        ' Begin and end month both take ACC_MONTH, so the default range covers a single month.
        param.Add("@BMONTH", ACC_MONTH.ToString)
        param.Add("@EMONTH", ACC_MONTH.ToString)
        param.Add("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)

        Dim rpt As New GL05F_Report
        ReportCtl1.AddHiddenParameter("ReportID", "GL05F")
        ReportCtl1.InitReport(res, rpt, "GL05F", param)
    End Sub

End Class
