''' <summary>
''' Form that loads the GL17G report into its report control, presetting the current book year and
''' branch code, and turns its main menu entry back on when closed.
''' </summary>
Public Class GL17G

    Private Sub GL17G_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL17G.Enabled = True
    End Sub

    Private Sub GL17G_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt_parameter As DataTable
        dt_parameter = ReportCtl1.InitParameterTable("GL17G")
        Dim Temp_Hash As New Hashtable
        ' Both preset values are stored as strings, keyed by report parameter names.
        Temp_Hash.Add("@BOOK_YEAR", ACC_YEAR.ToString())
        Temp_Hash.Add("@BRANCHCODE", CF_ACC_BRANCH_CODE.ToString())
        Dim cr As New GL17G_Report
        ReportCtl1.InitReport(dt_parameter, cr, "GL17G", Temp_Hash)
    End Sub

End Class
