''' <summary>
''' Typed report class for the GL18C layout (profit and loss by month of the year). GL18C.vb sets its parameters by name
''' (@LANG) before handing it to the viewer.
''' </summary>
Public Class GL18C_Report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded .rpt resource name. Values assigned to the setter are discarded.
            Return "GL18C_Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
