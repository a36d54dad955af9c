Public Class GL05A

    Private Sub GL05A_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL05A.Enabled = True
    End Sub

    Private Sub GL05A_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = ReportCtl1.InitParameterTable("GL05A")

        Dim Par As Hashtable = New Hashtable
        Par.Add("@YEAR", GlobalFunction.ACC_YEAR.ToString)
        Par.Add("@BMONTH", GlobalFunction.ACC_MONTH.ToString)
        ' Begin and end month are both the current accounting month, so the trial balance covers
        ' that single month only.
        Par.Add("@EMONTH", GlobalFunction.ACC_MONTH.ToString)
        Par.Add("@BRANCH_CODE", Configuration.CF_ACC_BRANCH_CODE.ToString)
        Dim _Report = New GL05A_Report
        ' Keep this report ID the same as in InitParameterTable and InitReport.
        ReportCtl1.AddHiddenParameter("ReportID", "GL05A")
        ReportCtl1.InitReport(dt, _Report, "GL05A", Par)
    End Sub
End Class
