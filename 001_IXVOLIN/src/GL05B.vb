Public Class GL05B

    Private Sub GL05B_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL05B.Enabled = True
    End Sub

    Private Sub GL05B_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = ReportCtl1.InitParameterTable("GL05B")

        Dim Par As Hashtable = New Hashtable
        Par.Add("@YEAR", GlobalFunction.ACC_YEAR.ToString)
        Par.Add("@BMONTH", GlobalFunction.ACC_MONTH.ToString)
        ' As in GL05A, begin and end month are both the current accounting month, so one month is
        ' reported.
        Par.Add("@EMONTH", GlobalFunction.ACC_MONTH.ToString)
        Par.Add("@BRANCH_CODE", Configuration.CF_ACC_BRANCH_CODE.ToString)
        Dim _Report = New GL05B_Report
        ' This ID must match the one passed to InitParameterTable and InitReport.
        ReportCtl1.AddHiddenParameter("ReportID", "GL05B")
        ReportCtl1.InitReport(dt, _Report, "GL05B", Par)
    End Sub
End Class
