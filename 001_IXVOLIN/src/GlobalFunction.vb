Module GlobalFunction
    Public ACC_MONTH As Integer = Date.Today.Month
    Public ACC_YEAR As Integer = Date.Today.Year

    ''' <summary>
    ''' Shows report in the viewer (Nothing empties it), then closes and disposes the report document
    ''' the viewer showed before, so report-engine jobs do not pile up as views are repeated.
    ''' </summary>
    Public Sub ReplaceReport(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByVal report As Object)
        Dim oldReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        viewer.ReportSource = report
        If oldReport IsNot Nothing Then
            oldReport.Close()
            oldReport.Dispose()
        End If
    End Sub

    Public Function ThaiDate2DBDate(ByVal ThaiDate As String) As String
        If ThaiDate = "" Then
            Return ""
        End If

        ThaiDate2DBDate = ""
        Try
            ' Expects two-digit day and month and a four-digit year at fixed positions, e.g.
            ' "05/03/2567" gives "2567-03-05". The year is not converted.
            ThaiDate2DBDate = ThaiDate.Substring(6, 4) & "-" & ThaiDate.Substring(3, 2) & "-" & ThaiDate.Substring(0, 2)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function
End Module
