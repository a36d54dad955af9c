' Builds a report by refilling the GL05C table month by month from the GL05C_SELECT stored
' procedure, then shows it in a Crystal report bound to that table. The form-level connection gets
' its string in Load, is opened at the start of each report click and is closed in Finally. The
' sequence is fixed: clear the table, run the procedure and insert its rows for each month, then
' attach database logon details and the language parameter to the report.
Imports System.Data.SqlClient

Public Class GL18C
    ''' <summary>
    ''' Shared by every click; Load must run first so the connection string is set before Open.
    ''' </summary>
    Dim sqlconn As New SqlConnection

    Private Sub GL18C_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' On close, re-enables this form's main menu entry and clears the viewer's report.
        MainMenu.NavGL18C.Enabled = True
        ReplaceReport(CrystalReportViewer1, Nothing)
    End Sub

    Private Sub GL18C_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = Configuration.GetSqlConnString
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString
        ' The branch code defaults from the configured database name.
        If Configuration.CFDatabase = "LORROZA_ACCOUNT" Then
            TbxBranchCode.Text = "M"
        Else
            TbxBranchCode.Text = "E"
        End If

    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Try
            Cursor = Cursors.WaitCursor

            sqlconn.Open()

            Dim daload As New SqlDataAdapter

            daload.SelectCommand = sqlconn.CreateCommand
            daload.SelectCommand.CommandType = CommandType.StoredProcedure
            daload.SelectCommand.CommandText = "[GL05C_SELECT]"

            ' Both month bounds get the same value in each loop pass, so each procedure call
            ' covers a single month.
            daload.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            daload.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            daload.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            daload.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)


            Dim cmdInsert As SqlCommand = sqlconn.CreateCommand
            cmdInsert.CommandText = " insert into GL05C (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, THIS_COL1," & _
                                    " THIS_COL2, PREV_COL1, PREV_COL2) " & _
                                    " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, @THIS_COL1, @THIS_COL2," & _
                                    " @PREV_COL1, @PREV_COL2) "
            cmdInsert.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)

            ' Reused for every month; Clear below stops one month's rows from being inserted again
            ' with the next.
            Dim tbLoad As New DataTable

            Dim cm As SqlCommand = sqlconn.CreateCommand
            ' Removes every existing GL05C row so the report shows only this run's months.
            cm.CommandText = "delete GL05C"
            cm.ExecuteNonQuery()

            ' Val yields 0 for non-numeric text. From 3 to 5 runs months 3, 4 and 5. If From is
            ' greater than To, nothing is inserted and the table stays empty after the delete.
            For rptMonth As Integer = Val(TbxMonthFrom.Text.Trim) To Val(TbxMonthTo.Text.Trim)

                daload.SelectCommand.Parameters("@BMONTH").Value = rptMonth.ToString
                daload.SelectCommand.Parameters("@EMONTH").Value = rptMonth.ToString
                tbLoad.Clear()
                daload.Fill(tbLoad)
                ' Set once per month; the other parameters change per row, and every value is sent
                ' as varchar.
                cmdInsert.Parameters("@MONTH").Value = rptMonth.ToString

                For Each row As DataRow In tbLoad.Rows
                    cmdInsert.Parameters("@ACC_NO").Value = row("ACC_NO")
                    cmdInsert.Parameters("@ACC_NAME_THA").Value = row("ACC_NAME_THA")
                    cmdInsert.Parameters("@ACC_NAME_ENG").Value = row("ACC_NAME_ENG")
                    cmdInsert.Parameters("@ACC_TYPE").Value = row("ACC_TYPE")
                    cmdInsert.Parameters("@THIS_COL1").Value = row("THIS_COL1")
                    cmdInsert.Parameters("@THIS_COL2").Value = row("THIS_COL2")
                    cmdInsert.Parameters("@PREV_COL1").Value = row("PREV_COL1")
                    cmdInsert.Parameters("@PREV_COL2").Value = row("PREV_COL2")
                    cmdInsert.ExecuteNonQuery()

                Next
            Next

            Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
            rptDoc = New GL18C_Report

            ' Every report table logs on with the configured server and credentials so it reads
            ' the GL05C rows just written.
            Dim rptCon As New CrystalDecisions.Shared.ConnectionInfo
            rptCon.AllowCustomConnection = True
            rptCon.ServerName = Configuration.CFDataSource
            rptCon.DatabaseName = Configuration.CFDatabase
            rptCon.UserID = Configuration.CFUser
            rptCon.Password = Configuration.CFPasswd
            rptCon.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL

            For Each t As CrystalDecisions.CrystalReports.Engine.Table In rptDoc.Database.Tables
                t.LogOnInfo.ConnectionInfo = rptCon
                t.ApplyLogOnInfo(t.LogOnInfo)
            Next
            ' The report language comes from the radio group, which Load sets to its first item.
            rptDoc.SetParameterValue("@LANG", RdoLang.EditValue)

            ReplaceReport(CrystalReportViewer1, rptDoc)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Closing here lets the next click call Open again; opening an already-open connection
            ' throws.
            sqlconn.Close()
            Cursor = Cursors.Default


        End Try

    End Sub
End Class
