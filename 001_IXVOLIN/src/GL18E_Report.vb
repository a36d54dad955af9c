''' <summary>
''' Typed report class for the GL18E layout (selling and administrative expenses by month of the year). GL18E.vb sets its parameters by name
''' (@LANG, @BRANCHCODE) before handing it to the viewer.
''' </summary>
Public Class GL18E_Report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded .rpt resource name. Values assigned to the setter are discarded.
            Return "GL18E_Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
