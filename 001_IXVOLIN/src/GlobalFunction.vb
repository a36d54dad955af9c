Module GlobalFunction
    Public ACC_MONTH As Integer = Date.Today.Month
    Public ACC_YEAR As Integer = Date.Today.Year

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
