''' <summary>
''' Shows the GL05C report. On load, it fills default parameter values from the shared accounting
''' year, month and branch settings, and passes them with a new GL05C_Report to ReportCtl1. On
''' close, it sets the matching main-menu entry to enabled.
''' </summary>
Public Class GL05C

    Private Sub GL05C_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL05C.Enabled = True
    End Sub

    Private Sub GL05C_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------
        Dim dt As DataTable
        Dim ht As Hashtable
        '-------------------------------------------------------------------------
        dt = ReportCtl1.InitParameterTable("GL05C")
        '
        ht = New Hashtable
        ' Hashtable.Add throws if a key is already present, so each parameter name appears once.
        ht.Add("@YEAR", ACC_YEAR.ToString)
        ht.Add("@BMONTH", ACC_MONTH.ToString)
        ' Begin and end month both take ACC_MONTH, so the default range is one month; for example,
        ' month 3 gives "3" to "3".
        ht.Add("@EMONTH", ACC_MONTH.ToString)
        ht.Add("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
        '
        Dim rpt As New GL05C_Report
        ReportCtl1.AddHiddenParameter("ReportID", "GL05C")
        ReportCtl1.InitReport(dt, rpt, "GL05C", ht)
    End Sub
End Class
