''' <summary>
''' Shows the GL05E report. On load, it builds a parameter table for "GL05E" and a hashtable of
''' default values from the current accounting year, month and branch, then passes both to
''' ReportCtl1 with a new GL05E_Report. On close, NavGL05E is set to enabled.
''' </summary>
Public Class GL05E

    Private Sub GL05E_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL05E.Enabled = True
    End Sub

    Private Sub GL05E_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------
        Dim dt As DataTable
        Dim ht As Hashtable
        '-------------------------------------------------------------------------
        dt = ReportCtl1.InitParameterTable("GL05E")
        '
        ht = New Hashtable
        ht.Add("@YEAR", ACC_YEAR.ToString)
        ht.Add("@BMONTH", ACC_MONTH.ToString)
        ' @EMONTH equals @BMONTH, so the default range covers only ACC_MONTH.
        ht.Add("@EMONTH", ACC_MONTH.ToString)
        ht.Add("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
        '
        Dim rpt As New GL05E_Report
        ReportCtl1.AddHiddenParameter("ReportID", "GL05E")
        ' The "GL05E" identifier must stay the same here, in InitParameterTable and in the hidden
        ' ReportID.
        ReportCtl1.InitReport(dt, rpt, "GL05E", ht)
    End Sub
End Class
