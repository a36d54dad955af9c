' Rebuilds the GL05C table one month at a time and shows it in a Crystal report. Load fills in
' defaults: months 1 to 12, the accounting year and a branch code. The view button opens the
' shared connection and deletes every GL05C row. For each month it then runs one of two
' GL05C_SELECT procedures and copies each returned row into GL05C, tagged with that month. The
' report is then given logon details and its parameters, and closing the form clears the viewer.
Imports System.Data.SqlClient

Public Class GL17C
    ''' <summary>
    ''' Shared by both handlers. Its connection string is set only in Load, and the click handler
    ''' opens it and its Finally block closes it, so a click depends on Load having run.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Private Sub GL17C_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL17C.Enabled = True
        ReplaceReport(CrystalReportViewer1, Nothing)
    End Sub

    Private Sub GL17C_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        sqlconn.ConnectionString = GetSqlConnString()
        TbxMonthFrom.Text = "1"
        TbxMonthTo.Text = "12"
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString
        ' The branch starts as M for LORROZA_ACCOUNT and as E for any other database.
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
            ' GL05C 
            Dim sqlda As New SqlDataAdapter
            sqlda.SelectCommand = sqlconn.CreateCommand
            sqlda.SelectCommand.CommandType = CommandType.StoredProcedure
            sqlda.SelectCommand.CommandText = "LORROZA_ACCOUNT.DBO.[GL05C_SELECT]"
            ' The month parameters are left without a value here because the loop sets them on
            ' each pass, while year and branch stay fixed for the whole run.
            sqlda.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            sqlda.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            sqlda.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            sqlda.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            ' Same command as the one above, aimed at the procedure in LORROZA_ACCOUNT_EV.
            Dim sqldaev As New SqlDataAdapter
            sqldaev.SelectCommand = sqlconn.CreateCommand
            sqldaev.SelectCommand.CommandType = CommandType.StoredProcedure
            sqldaev.SelectCommand.CommandText = "LORROZA_ACCOUNT_EV.DBO.[GL05C_SELECT]"
            sqldaev.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            sqldaev.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            sqldaev.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            sqldaev.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            ' One insert command serves every row, and only its parameter values change between
            ' executions.
            Dim sqlcmd As SqlCommand = sqlconn.CreateCommand
            sqlcmd.CommandText = " insert into GL05C (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, " & _
                " THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " & _
                " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, " & _
                "@THIS_COL1, @THIS_COL2, @PREV_COL1, @PREV_COL2) "
            sqlcmd.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)

            Dim dt As New DataTable
            Dim delCmd As SqlCommand
            delCmd = sqlconn.CreateCommand
            ' Every row is deleted, whatever its year or branch, and no transaction is used, so
            ' rows inserted before an error stay in the table.
            delCmd.CommandText = "delete GL05C"
            delCmd.ExecuteNonQuery()
            ' Val turns the text into a number, and text that is not a number gives 0. With 3 and
            ' 5 the loop runs months 3, 4 and 5, each passed as both start and end. If the start
            ' month is greater than the end month the body never runs, so GL05C stays empty.
            For i As Integer = Val(TbxMonthFrom.Text.Trim) To Val(TbxMonthTo.Text.Trim)
                sqlda.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                sqlda.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                sqldaev.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                sqldaev.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                ' The table is reused, so clearing it stops the previous month's rows from being
                ' inserted again. With a branch other than M, A or E no Fill runs and that month
                ' adds nothing.
                dt.Clear()
                ' Both M and A read the procedure in LORROZA_ACCOUNT, and E reads the one in
                ' LORROZA_ACCOUNT_EV.
                If TbxBranchCode.Text.Trim = "M" Or TbxBranchCode.Text.Trim = "A" Then
                    sqlda.Fill(dt)
                ElseIf TbxBranchCode.Text.Trim = "E" Then
                    sqldaev.Fill(dt)
                End If
                ' The month is set once per pass, and the row loop then fills the other columns
                ' from each result row.
                sqlcmd.Parameters("@MONTH").Value = i.ToString
                For Each dr As DataRow In dt.Rows
                    sqlcmd.Parameters("@ACC_NO").Value = dr.Item("ACC_NO")
                    sqlcmd.Parameters("@ACC_NAME_THA").Value = dr.Item("ACC_NAME_THA")
                    sqlcmd.Parameters("@ACC_NAME_ENG").Value = dr.Item("ACC_NAME_ENG")
                    sqlcmd.Parameters("@ACC_TYPE").Value = dr.Item("ACC_TYPE")
                    sqlcmd.Parameters("@THIS_COL1").Value = dr.Item("THIS_COL1")
                    sqlcmd.Parameters("@THIS_COL2").Value = dr.Item("THIS_COL2")
                    sqlcmd.Parameters("@PREV_COL1").Value = dr.Item("PREV_COL1")
                    sqlcmd.Parameters("@PREV_COL2").Value = dr.Item("PREV_COL2")
                    sqlcmd.ExecuteNonQuery()
                Next


            Next

            Dim rptDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument
            rptDocument = New GL17C_Report
            Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
            myConnectionInfo.AllowCustomConnection = True
            myConnectionInfo.ServerName = CFDataSource
            myConnectionInfo.DatabaseName = CFDatabase
            myConnectionInfo.UserID = CFUser
            myConnectionInfo.Password = CFPasswd
            myConnectionInfo.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
            ' Each table in the report gets the configured server, database, user and password
            ' before the report is shown.
            For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In rptDocument.Database.Tables
                myTable.LogOnInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTable.LogOnInfo)
            Next

            ' The month parameters get the raw text from the boxes, not the numbers Val produced
            ' for the loop.
            rptDocument.SetParameterValue("Language", RdoLang.EditValue)
            rptDocument.SetParameterValue("YEAR", TbxYear.Text.Trim)
            rptDocument.SetParameterValue("EMONTH", TbxMonthTo.Text.Trim)
            rptDocument.SetParameterValue("BMONTH", TbxMonthFrom.Text.Trim)

            ReplaceReport(CrystalReportViewer1, rptDocument)

        Catch ex As Exception
            ' Any failure is only shown in a message box, and the Finally block still closes the
            ' connection and restores the cursor.
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
