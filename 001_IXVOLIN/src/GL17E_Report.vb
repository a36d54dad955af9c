''' <summary>
''' Typed report class for the GL17E layout (yearly selling and administrative expenses). GL17E.vb sets its parameters by name
''' (Language, YEAR, BMONTH, EMONTH) before handing it to the viewer.
''' </summary>
Public Class GL17E_Report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded .rpt resource name. Values assigned to the setter are discarded.
            Return "GL17E_Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
