''' <summary>
''' Typed report class for the GL17C layout (yearly profit and loss). GL17C.vb sets its parameters by name
''' (Language, YEAR, BMONTH, EMONTH) before handing it to the viewer.
''' </summary>
Public Class GL17C_Report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded .rpt resource name. Values assigned to the setter are discarded.
            Return "GL17C_Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
