''' <summary>
''' Rebuilds the GL05B table from a GL05B_SELECT stored procedure and then shows a Crystal report in
''' the form's viewer. Load fills in default months, year, language and branch code, and sets the
''' connection string. The report click then uses that connection to clear GL05B, run the procedure
''' for a month with fixed year and branch parameters, and insert every returned row into GL05B.
''' Afterwards it points every report table at the configured server and passes the form values as
''' report parameters.
''' </summary>
Public Class GL17B
    ''' <summary>
    ''' Its connection string is set in Load, so Load must run before the report click. The click
    ''' opens it and its Finally block closes it, so each click uses it for one open-close cycle.
    ''' </summary>
    Private sqlconn As New SqlClient.SqlConnection
   
    Private Sub GL17B_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables this form's entry on MainMenu once the form is closed.
        MainMenu.NavGL17B.Enabled = True
    End Sub
    Private Sub GL17B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        sqlconn.ConnectionString = GetSqlConnString()

        TbxMonthFrom.Text = "1"
        TbxMonthTo.Text = "12"
        RdoLang.SelectedIndex = 0

        TbxYear.Text = ACC_YEAR.ToString
        ' The default branch code follows the configured database, "M" for LORROZA_ACCOUNT and "E"
        ' for any other. This matches the branch test in the click that picks which database's
        ' procedure is read.
        If CFDatabase = "LORROZA_ACCOUNT" Then
            TbxBranchCode.Text = "M"
        Else
            TbxBranchCode.Text = "E"
        End If

    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Try
            Cursor = Cursors.WaitCursor
            sqlconn.Open()

            ' Both adapters call a procedure of the same name, one in LORROZA_ACCOUNT and one in
            ' LORROZA_ACCOUNT_EV, with identical parameters, so their result rows share one column
            ' layout.
            Dim sqladapter As New SqlClient.SqlDataAdapter, EV_sqladapter As New SqlClient.SqlDataAdapter

            sqladapter.SelectCommand = sqlconn.CreateCommand
            sqladapter.SelectCommand.CommandType = CommandType.StoredProcedure
            sqladapter.SelectCommand.CommandText = "LORROZA_ACCOUNT.DBO.[GL05B_SELECT]"
            ' The month parameters get no value here; the loop assigns them. Year and branch are
            ' fixed from the trimmed text boxes for the whole run.
            sqladapter.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            sqladapter.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            sqladapter.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            sqladapter.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)


            EV_sqladapter.SelectCommand = sqlconn.CreateCommand
            EV_sqladapter.SelectCommand.CommandType = CommandType.StoredProcedure
            EV_sqladapter.SelectCommand.CommandText = "LORROZA_ACCOUNT_EV.DBO.[GL05B_SELECT]"
            EV_sqladapter.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            EV_sqladapter.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            EV_sqladapter.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            EV_sqladapter.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            Dim GL05B_Sqlcommand As SqlClient.SqlCommand
            GL05B_Sqlcommand = sqlconn.CreateCommand
            ' The insert command is built once and reused for every row; only its parameter values
            ' change.
            GL05B_Sqlcommand.CommandText = " insert into GL05B (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, THIS_COL1, THIS_COL2, " & _
                                           "PREV_COL1, PREV_COL2) " & _
                                           " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, @THIS_COL1, @THIS_COL2, " & _
                                           "@PREV_COL1, @PREV_COL2) "
            GL05B_Sqlcommand.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            GL05B_Sqlcommand.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)

            Dim sc_delete As SqlClient.SqlCommand
            Dim dt_GL05B As DataTable
            dt_GL05B = New DataTable
            sc_delete = sqlconn.CreateCommand
            ' Deletes every GL05B row first, so after a successful run the table holds only rows
            ' from this click.
            sc_delete.CommandText = "delete GL05B"
            sc_delete.ExecuteNonQuery()
            Dim i As Integer
            For i = CInt(Val(TbxMonthTo.Text.Trim)) To CInt(Val(TbxMonthTo.Text.Trim))
                sqladapter.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                sqladapter.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                EV_sqladapter.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                EV_sqladapter.SelectCommand.Parameters("@EMONTH").Value = i.ToString

                ' Removes the rows left from the previous month so that only this month's rows are
                ' inserted.
                dt_GL05B.Clear()

                ' "M" and "A" read the main database and "E" reads the EV database. Any other code
                ' fills nothing, so no rows are inserted for that month.
                If TbxBranchCode.Text.Trim = "M" Or TbxBranchCode.Text.Trim = "A" Then
                    sqladapter.Fill(dt_GL05B)
                ElseIf TbxBranchCode.Text.Trim = "E" Then
                    EV_sqladapter.Fill(dt_GL05B)
                End If

                GL05B_Sqlcommand.Parameters("@MONTH").Value = i.ToString
                For Each dr As DataRow In dt_GL05B.Rows
                    ' Values are copied from the result columns of the same name, so the procedure
                    ' must return every one of these columns.
                    GL05B_Sqlcommand.Parameters("@ACC_NO").Value = dr("ACC_NO")
                    GL05B_Sqlcommand.Parameters("@ACC_NAME_THA").Value = dr("ACC_NAME_THA")
                    GL05B_Sqlcommand.Parameters("@ACC_NAME_ENG").Value = dr("ACC_NAME_ENG")
                    GL05B_Sqlcommand.Parameters("@ACC_TYPE").Value = dr("ACC_TYPE")
                    GL05B_Sqlcommand.Parameters("@THIS_COL1").Value = dr("THIS_COL1")
                    GL05B_Sqlcommand.Parameters("@THIS_COL2").Value = dr("THIS_COL2")
                    GL05B_Sqlcommand.Parameters("@PREV_COL1").Value = dr("PREV_COL1")
                    GL05B_Sqlcommand.Parameters("@PREV_COL2").Value = dr("PREV_COL2")
                    GL05B_Sqlcommand.ExecuteNonQuery()
                Next
            Next

            Dim rptdoc As New GL17B_Report
            Dim conInfo As New CrystalDecisions.Shared.ConnectionInfo

            ' The configured server, database and credentials are applied to every table in the
            ' report, replacing whatever logon the report carries.
            With conInfo
                .AllowCustomConnection = True
                .ServerName = CFDataSource
                .DatabaseName = CFDatabase
                .UserID = CFUser
                .Password = CFPasswd
                .Type = CrystalDecisions.Shared.ConnectionInfoType.CRQE
            End With

            For Each tb As CrystalDecisions.CrystalReports.Engine.Table In rptdoc.Database.Tables
                tb.LogOnInfo.ConnectionInfo = conInfo
                tb.ApplyLogOnInfo(tb.LogOnInfo)
            Next

            ' Report parameters take the raw trimmed text of the boxes, so BMONTH comes from
            ' TbxMonthFrom here.
            rptdoc.SetParameterValue("Language", RdoLang.EditValue)

            rptdoc.SetParameterValue("YEAR", TbxYear.Text.Trim)
            rptdoc.SetParameterValue("EMONTH", TbxMonthTo.Text.Trim)
            rptdoc.SetParameterValue("BMONTH", TbxMonthFrom.Text.Trim)

            ReplaceReport(CrystalReportViewer1, rptdoc)

        Catch ex As Exception
            ' Any failure, such as the open, the delete or an insert, ends up in this message.
            ' Rows already inserted before the failure stay in GL05B because no transaction wraps
            ' the inserts.
            MsgBox(ex.Message)
        Finally
            ' Runs whether or not a step failed, so the connection is closed and the cursor
            ' restored after every click.
            sqlconn.Close()
            Cursor = Cursors.Default

        End Try

    End Sub
End Class
