''' <summary>
''' Fills the GL05B table one month at a time from the GL05B_SELECT stored procedure, then shows a
''' Crystal report over the data. Loading the form sets the connection string, the default language,
''' the year and a branch code chosen by the configured database. A click clears GL05B and calls the
''' procedure once for each month in the range. Each returned row is copied into GL05B with its
''' month. The report's tables are then pointed at the configured server, and the language and
''' branch are passed as report parameters.
''' </summary>
Public Class GL18B
    ''' <summary>
    ''' The load handler and the click handler share this connection. It is opened at the start of
    ''' each click and closed in Finally, so every click begins with it closed.
    ''' </summary>
    Dim sqlconn As New SqlClient.SqlConnection
    Private Sub GL18B_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL18B.Enabled = True
    End Sub

    Private Sub GL18B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString
        ' The branch code is "M" for that database name and "E" for every other one. The box can
        ' still be edited before viewing.
        If CFDatabase = "LORROZA_ACCOUNT" Then
            TbxBranchCode.Text = "M"
        Else
            TbxBranchCode.Text = "E"
        End If
    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            sqlconn.Open()
            Dim sqladpt As New SqlClient.SqlDataAdapter
            sqladpt.SelectCommand = sqlconn.CreateCommand
            sqladpt.SelectCommand.CommandType = CommandType.StoredProcedure
            sqladpt.SelectCommand.CommandText = "[GL05B_SELECT]"
            ' The begin and end month parameters get no value here. The loop sets both to the same
            ' month, so each call covers exactly one month.
            sqladpt.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            sqladpt.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            sqladpt.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            sqladpt.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)
            Dim cmdins As SqlClient.SqlCommand = sqlconn.CreateCommand
            cmdins.CommandText = " insert into GL05B " + _
                                                                 "(MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " + _
                                                             " values " + _
                                                               "(@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, @THIS_COL1, @THIS_COL2, @PREV_COL1, @PREV_COL2) "
            cmdins.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            cmdins.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)
            Dim dt As New DataTable
            Dim i As Integer
            Dim cmdclr As SqlClient.SqlCommand = sqlconn.CreateCommand
            ' This empties the whole table, not only rows for this year or branch, so the report
            ' shows only what this run inserts.
            cmdclr.CommandText = "delete GL05B"
            cmdclr.ExecuteNonQuery()
            ' Val reads only a leading number and gives 0 for text that is not a number. From "3"
            ' and To "5" runs months 3, 4 and 5. If From is greater than To, the body never runs
            ' and GL05B stays empty.
            For i = CInt(Val(TbxMonthFrom.Text.Trim)) To CInt(Val(TbxMonthTo.Text.Trim))
                sqladpt.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                sqladpt.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                ' Without Clear, Fill would add this month's rows to the previous month's rows,
                ' and those would be inserted again.
                dt.Clear()
                sqladpt.Fill(dt)
                cmdins.Parameters("@MONTH").Value = i.ToString
                ' Every row of the month is inserted with the @MONTH value set above. Column
                ' values are passed as returned.
                For Each row As DataRow In dt.Rows
                    cmdins.Parameters("@ACC_NO").Value = row("ACC_NO")
                    cmdins.Parameters("@ACC_NAME_THA").Value = row("ACC_NAME_THA")
                    cmdins.Parameters("@ACC_NAME_ENG").Value = row("ACC_NAME_ENG")
                    cmdins.Parameters("@ACC_TYPE").Value = row("ACC_TYPE")
                    cmdins.Parameters("@THIS_COL1").Value = row("THIS_COL1")
                    cmdins.Parameters("@THIS_COL2").Value = row("THIS_COL2")
                    cmdins.Parameters("@PREV_COL1").Value = row("PREV_COL1")
                    cmdins.Parameters("@PREV_COL2").Value = row("PREV_COL2")
                    cmdins.ExecuteNonQuery()
                Next
            Next i
            Dim r As New GL18B_Report
            Dim c As New CrystalDecisions.Shared.ConnectionInfo
            c.AllowCustomConnection = True
            c.ServerName = CFDataSource
            c.DatabaseName = CFDatabase
            c.UserID = CFUser
            c.Password = CFPasswd
            c.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
            ' Each report table gets the same logon, so the report reads from the configured
            ' server and database.
            For Each t As CrystalDecisions.CrystalReports.Engine.Table In r.Database.Tables
                t.LogOnInfo.ConnectionInfo = c
                t.ApplyLogOnInfo(t.LogOnInfo)
            Next
            r.SetParameterValue("@LANG", RdoLang.EditValue)
            r.SetParameterValue("@BRANCHCODE", TbxBranchCode.EditValue)
            ReplaceReport(Me.CrystalReportViewer1, r)
        Catch ex As Exception
            ' There is no transaction, so rows inserted before a failure stay in GL05B.
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
