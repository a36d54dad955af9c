' Builds a month-by-month ledger report when the button is clicked. First it empties the GL05E
' table. It then runs the GL05E_SELECT stored procedure once for each month in the chosen range,
' against one of two databases picked by the branch code, and copies every returned row into GL05E
' tagged with its month. Finally it loads the Crystal report, points its tables at the configured
' server and shows it in the viewer with the language, year and month parameters. Load sets the
' defaults, and closing the form enables NavGL17E again.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class GL17E

    ''' <summary>
    ''' Shared by the whole form: Load sets its connection string, and the click handler opens it at
    ''' the start and closes it in Finally.
    ''' </summary>
    Dim sqlconn As New System.Data.SqlClient.SqlConnection

    Private Sub GL17E_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL17E.Enabled = True
    End Sub

    Private Sub GL17E_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        TbxMonthFrom.Text = "1"
        TbxMonthTo.Text = "12"
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString
        ' The default branch code decides which database the click reads: M with LORROZA_ACCOUNT,
        ' otherwise E.
        If CFDatabase = "LORROZA_ACCOUNT" Then
            TbxBranchCode.Text = "M"
        Else
            TbxBranchCode.Text = "E"
        End If
    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Dim sqlcommand As SqlCommand
        Dim sqlda As SqlDataAdapter
        Dim sqldaEV As SqlDataAdapter
        Dim sqlDt As DataTable
        Dim sqlcmd As SqlCommand
        Try
            Me.Cursor = Cursors.WaitCursor
            sqlconn.Open()
            '*******
            sqlda = New SqlDataAdapter
            sqlda.SelectCommand = sqlconn.CreateCommand
            sqlda.SelectCommand.CommandType = CommandType.StoredProcedure
            sqlda.SelectCommand.CommandText = "LORROZA_ACCOUNT.DBO.[GL05E_SELECT]"
            ' These two parameters are added without values; the month loop sets both to the same
            ' month, so each call covers exactly one month.
            sqlda.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            sqlda.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            sqlda.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            sqlda.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            ' Same procedure and parameters, but read from the LORROZA_ACCOUNT_EV database for
            ' branch E.
            sqldaEV = New SqlDataAdapter
            sqldaEV.SelectCommand = sqlconn.CreateCommand
            sqldaEV.SelectCommand.CommandType = CommandType.StoredProcedure
            sqldaEV.SelectCommand.CommandText = "LORROZA_ACCOUNT_EV.DBO.[GL05E_SELECT]"
            sqldaEV.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            sqldaEV.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            sqldaEV.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            sqldaEV.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)
            '******

            sqlcmd = sqlconn.CreateCommand
            ' Prepared once and reused for every row; only the parameter values change between
            ' executions.
            sqlcmd.CommandText = " insert into GL05E " & _
                                "(MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, " & _
                                "THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " & _
                                " values " & _
                                "(@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, " & _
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

            sqlDt = New DataTable
            sqlcommand = sqlconn.CreateCommand
            ' Removes every row from GL05E, with no filter, before any inserts. The table
            ' therefore holds only this run's months.
            sqlcommand.CommandText = "delete GL05E"
            sqlcommand.ExecuteNonQuery()

            ' Val reads the leading number of each box. From 1 to 12 gives twelve passes. If From
            ' is greater than To, the loop never runs and GL05E stays empty. Non-numeric text
            ' reads as 0.
            For i As Integer = Val(TbxMonthFrom.Text.Trim) To Val(TbxMonthTo.Text.Trim)
                sqlda.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                sqlda.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                sqldaEV.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                sqldaEV.SelectCommand.Parameters("@EMONTH").Value = i.ToString

                ' Without this, the previous month's rows would be inserted again under the
                ' current month.
                sqlDt.Clear()
                ' Branches M and A read the main database, and E reads the EV one. Any other code
                ' fills nothing, so no rows are inserted for any month.
                If TbxBranchCode.Text.Trim = "M" Or TbxBranchCode.Text.Trim = "A" Then
                    sqlda.Fill(sqlDt)
                ElseIf TbxBranchCode.Text.Trim = "E" Then
                    sqldaEV.Fill(sqlDt)
                End If

                ' Set once per month and shared by every row inserted in that pass.
                sqlcmd.Parameters("@MONTH").Value = i.ToString
                For Each row As DataRow In sqlDt.Rows
                    sqlcmd.Parameters("@ACC_NO").Value = row("ACC_NO")
                    sqlcmd.Parameters("@ACC_NAME_THA").Value = row("ACC_NAME_THA")
                    sqlcmd.Parameters("@ACC_NAME_ENG").Value = row("ACC_NAME_ENG")
                    sqlcmd.Parameters("@ACC_TYPE").Value = row("ACC_TYPE")
                    sqlcmd.Parameters("@THIS_COL1").Value = row("THIS_COL1")
                    sqlcmd.Parameters("@THIS_COL2").Value = row("THIS_COL2")
                    sqlcmd.Parameters("@PREV_COL1").Value = row("PREV_COL1")
                    sqlcmd.Parameters("@PREV_COL2").Value = row("PREV_COL2")

                    sqlcmd.ExecuteNonQuery()
                Next
            Next
            '*****

            '******************************************************************************
            Dim oRpt As ReportDocument
            oRpt = New GL17E_Report
            Dim crConnectionInfo As New ConnectionInfo
            With crConnectionInfo
                .AllowCustomConnection = True
                .ServerName = CFDataSource
                .DatabaseName = CFDatabase
                .UserID = CFUser
                .Password = CFPasswd
                .Type = ConnectionInfoType.SQL
            End With
            ' Every table in the report is given the CFDataSource/CFDatabase logon, so the report
            ' connects with the configured credentials rather than its stored ones.
            For Each table As CrystalDecisions.CrystalReports.Engine.Table In oRpt.Database.Tables
                table.LogOnInfo.ConnectionInfo = crConnectionInfo
                table.ApplyLogOnInfo(table.LogOnInfo)
            Next

            oRpt.SetParameterValue("Language", RdoLang.EditValue)
            oRpt.SetParameterValue("YEAR", TbxYear.Text.Trim)
            oRpt.SetParameterValue("EMONTH", TbxMonthTo.Text.Trim)
            oRpt.SetParameterValue("BMONTH", TbxMonthFrom.Text.Trim)

            ReplaceReport(CrystalReportViewer1, oRpt)
            '******************************************************************************
        Catch ex As Exception
            ' Any failure during open, select, insert or report load ends up here. Rows already
            ' inserted stay in GL05E, since no transaction wraps them.
            MsgBox(ex.Message)
        Finally
            ' Runs on success and on error alike, so the connection is closed and the cursor
            ' restored either way.
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
