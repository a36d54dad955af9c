''' <summary>
''' Typed report class for the GL17G layout (yearly general ledger). GL17G.vb shows it through
''' ReportCtl, which passes the rows of report_id "GL17G" in the ReportParameterList resource as its
''' parameters: @BOOK_YEAR, @BRANCHCODE, @ACCNOFROM, @ACCNOTO and OPTLANGUAGE.
''' </summary>
Public Class GL17G_Report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded .rpt resource name. Values assigned to the setter are discarded.
            Return "GL17G_Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
