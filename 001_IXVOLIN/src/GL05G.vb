''' <summary>
''' When the form loads, it passes ReportCtl1 the GL05G parameter table, a new GL05G_Report and
''' default values. When it closes, it enables MainMenu.NavGL05G.
''' </summary>
Public Class GL05G

    Private Sub GL05G_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL05G.Enabled = True
    End Sub

    Private Sub GL05G_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim res As DataTable
        res = ReportCtl1.InitParameterTable("GL05G")

        Dim param As New Hashtable
        ' These keys have no @ prefix and pass one month, unlike GL05F, and no ReportID hidden
        ' parameter is added.
        param.Add("BOOKYEAR", ACC_YEAR.ToString)
        param.Add("BOOKMONTH", ACC_MONTH.ToString)
        param.Add("BRANCHCODE", CF_ACC_BRANCH_CODE.ToString)

        Dim rpt As New GL05G_Report
        ReportCtl1.InitReport(res, rpt, "GL05G", param)

    End Sub

End Class
