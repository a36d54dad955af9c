' Builds a month-by-month report. On click, it empties the GL05F table, then for each month in the
' entered range calls a GL05F_SELECT stored procedure in one of two databases, chosen by branch
' code, and copies every returned row into GL05F tagged with that month. It then points each table
' of a Crystal Reports document at the configured server and database, passes the language, year
' and month range as report parameters, and shows the document in the viewer. The one connection
' field is opened per click and closed in Finally, and every command here runs on it.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class GL17F
    Dim sqlconn As New System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Re-enables the main menu's entry for this form once the form closes.
    ''' </summary>
    Private Sub GL17F_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL17F.Enabled = True
    End Sub

    Private Sub GL17F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults are the whole year (months 1 to 12), the first language option, the current
        ' accounting year, and branch code M or E depending on which database the configuration
        ' names.
        sqlconn.ConnectionString = GetSqlConnString()
        TbxMonthFrom.Text = "1"
        TbxMonthTo.Text = "12"
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString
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
            Dim daM As New SqlDataAdapter
            Dim daE As New SqlDataAdapter
            daM.SelectCommand = sqlconn.CreateCommand
            daM.SelectCommand.CommandType = CommandType.StoredProcedure
            ' The three-part name makes the procedure run in that database whatever database the
            ' connection string selects; daE below differs only in the database name.
            daM.SelectCommand.CommandText = "LORROZA_ACCOUNT.DBO.[GL05F_SELECT]"
            ' The month parameters get no value here; the loop sets them for each month.
            daM.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            daM.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            daM.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            daM.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)


            daE.SelectCommand = sqlconn.CreateCommand
            daE.SelectCommand.CommandType = CommandType.StoredProcedure
            daE.SelectCommand.CommandText = "LORROZA_ACCOUNT_EV.DBO.[GL05F_SELECT]"
            daE.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            daE.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            daE.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            daE.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            ' The unqualified insert and delete run in the connection's current database.
            Dim cmdInsert As SqlCommand = sqlconn.CreateCommand
            cmdInsert.CommandText = " insert into GL05F (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, " _
                & "THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " _
                & " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, @THIS_COL1, @THIS_COL2, " _
                & "@PREV_COL1, @PREV_COL2) "
            cmdInsert.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)
            ' One table is reused for every month, and Clear on each pass drops the previous
            ' month's rows so they are not inserted again.
            Dim dt As New DataTable


            Dim cmdDel As SqlCommand = sqlconn.CreateCommand
            cmdDel.CommandText = "delete GL05F"
            ' Empties GL05F before refilling it, so rows from an earlier run do not remain.
            cmdDel.ExecuteNonQuery()

            Dim i As Integer
            ' Val turns the text into a number and gives 0 for non-numeric text. From 3 To 5 runs
            ' months 3, 4 and 5, with BMONTH and EMONTH both set to that month. From greater than
            ' To runs no months and leaves GL05F empty.
            For i = Val(TbxMonthFrom.Text.Trim) To Val(TbxMonthTo.Text.Trim)
                daM.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                daM.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                daE.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                daE.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                dt.Clear()
                ' Branch codes M and A read from the first database and E from the second; any
                ' other code leaves dt empty, so nothing is inserted for that month.
                If TbxBranchCode.Text.Trim = "M" Or TbxBranchCode.Text.Trim = "A" Then
                    daM.Fill(dt)
                ElseIf TbxBranchCode.Text.Trim = "E" Then
                    daE.Fill(dt)
                End If

                ' The month is set once per month, while the other parameters are overwritten for
                ' each row before its insert.
                cmdInsert.Parameters("@MONTH").Value = i.ToString
                For Each dr As DataRow In dt.Rows
                    cmdInsert.Parameters("@ACC_NO").Value = dr("ACC_NO")
                    cmdInsert.Parameters("@ACC_NAME_THA").Value = dr("ACC_NAME_THA")
                    cmdInsert.Parameters("@ACC_NAME_ENG").Value = dr("ACC_NAME_ENG")
                    cmdInsert.Parameters("@ACC_TYPE").Value = dr("ACC_TYPE")
                    cmdInsert.Parameters("@THIS_COL1").Value = dr("THIS_COL1")
                    cmdInsert.Parameters("@THIS_COL2").Value = dr("THIS_COL2")
                    cmdInsert.Parameters("@PREV_COL1").Value = dr("PREV_COL1")
                    cmdInsert.Parameters("@PREV_COL2").Value = dr("PREV_COL2")
                    cmdInsert.ExecuteNonQuery()
                Next
            Next


            Dim rptdoc As ReportDocument = New GL17F_Report
            Dim logoninfo As New CrystalDecisions.Shared.ConnectionInfo
            logoninfo.AllowCustomConnection = True
            logoninfo.ServerName = CFDataSource
            logoninfo.DatabaseName = CFDatabase
            logoninfo.UserID = CFUser
            logoninfo.Password = CFPasswd
            logoninfo.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
            ' Each report table gets the same connection details, so it logs on to the configured
            ' server and database rather than the ones stored in the report.
            For Each tbl As CrystalDecisions.CrystalReports.Engine.Table In rptdoc.Database.Tables
                tbl.LogOnInfo.ConnectionInfo = logoninfo
                tbl.ApplyLogOnInfo(tbl.LogOnInfo)
            Next

            ' The month parameters receive the raw trimmed text.
            rptdoc.SetParameterValue("Language", RdoLang.EditValue)
            rptdoc.SetParameterValue("YEAR", TbxYear.Text.Trim)
            rptdoc.SetParameterValue("EMONTH", TbxMonthTo.Text.Trim)
            rptdoc.SetParameterValue("BMONTH", TbxMonthFrom.Text.Trim)
            ReplaceReport(CrystalReportViewer1, rptdoc)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs after success or failure and closes the connection, so the next click can Open
            ' it again; opening an already-open connection would throw.
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub
End Class
