''' <summary>
''' Shows the GL05D report. On load, ReportCtl1 receives default year, month range and branch values
''' taken from the shared accounting settings, together with a new GL05D_Report. On close, the
''' NavGL05D menu entry is set to enabled.
''' </summary>
Public Class GL05D

    Private Sub GL05D_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------
        Dim dt As DataTable
        Dim ht As Hashtable
        '-------------------------------------------------------------------------
        dt = ReportCtl1.InitParameterTable("GL05D")
        '
        ht = New Hashtable
        ht.Add("@YEAR", ACC_YEAR.ToString)
        ht.Add("@BMONTH", ACC_MONTH.ToString)
        ht.Add("@EMONTH", ACC_MONTH.ToString)
        ' All parameter values are converted with ToString, so the hashtable holds string values.
        ht.Add("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
        '
        Dim rpt As New GL05D_Report
        ' The hidden ReportID is added before InitReport, using the same "GL05D" identifier as the
        ' parameter table and the report call.
        ReportCtl1.AddHiddenParameter("ReportID", "GL05D")
        ReportCtl1.InitReport(dt, rpt, "GL05D", ht)
    End Sub

    Private Sub GL05D_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL05D.Enabled = True
    End Sub
End Class
