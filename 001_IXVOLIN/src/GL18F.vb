' Fills a work table with monthly figures and shows them in a Crystal report. On load, the form
' sets default language, year and branch code. Clicking the view button first empties GL05F. It
' then runs the GL05F_SELECT stored procedure once for each month in the chosen range and inserts
' each returned row into GL05F tagged with its month number. Last, it binds a new GL18F_Report to
' the viewer using the configured SQL credentials and the language and branch parameters.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class GL18F

    ''' <summary>
    ''' A single connection serves the form's lifetime. The button handler opens it, and its Finally
    ''' block closes it.
    ''' </summary>
    Private sqlconn As New SqlConnection

    ''' <summary>
    ''' Closing re-enables the menu entry that opens this form and passes the viewer to
    ''' ReplaceReport with Nothing, the same call made before each new report.
    ''' </summary>
    Private Sub GL18F_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL18F.Enabled = True
        ReplaceReport(CrystalReportViewer1, Nothing)
    End Sub

    Private Sub GL18F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString
        ' The default branch code depends only on the configured database name: one specific name
        ' gives "M" and any other gives "E".
        If CFDatabase = "LORROZA_ACCOUNT" Then
            TbxBranchCode.Text = "M"
        Else
            TbxBranchCode.Text = "E"
        End If

    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Dim sqlcmd As SqlCommand
        Dim adapter As SqlDataAdapter
        Dim tb As DataTable
        Dim insertcmd As SqlCommand
        Dim report As ReportDocument
        Dim connInfo As ConnectionInfo
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim i, imonthfrom, imonthto As Integer
        Dim row As DataRow
        Try
            Me.Cursor = Cursors.WaitCursor
            sqlconn.Open()

            'ลบข้อมูลในตาราง GL05F
            adapter = New SqlDataAdapter

            adapter.SelectCommand = sqlconn.CreateCommand()
            adapter.SelectCommand.CommandType = CommandType.StoredProcedure
            adapter.SelectCommand.CommandText = "[GL05F_SELECT]"
            ' Both month parameters are added without values because the loop below sets them for
            ' every month.
            adapter.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            adapter.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            adapter.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            adapter.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            insertcmd = sqlconn.CreateCommand()
            insertcmd.CommandText = " insert into GL05F (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " & _
                " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, @THIS_COL1, @THIS_COL2, @PREV_COL1, @PREV_COL2) "
            insertcmd.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)

            tb = New DataTable

            sqlcmd = sqlconn.CreateCommand
            ' Deleting every row leaves GL05F holding only this run's months.
            sqlcmd.CommandText = "delete GL05F"
            sqlcmd.ExecuteNonQuery()

            ' Val yields 0 for non-numeric text. If the start month exceeds the end month, the
            ' loop runs zero times and GL05F stays empty. For example, 3 to 5 runs the procedure
            ' three times with the month pair 3/3, then 4/4, then 5/5.
            imonthfrom = Val(TbxMonthFrom.Text.Trim)
            imonthto = Val(TbxMonthTo.Text.Trim)

            For i = imonthfrom To imonthto
                adapter.SelectCommand.Parameters("@BMONTH").Value = CStr(i)
                adapter.SelectCommand.Parameters("@EMONTH").Value = CStr(i)
                ' Fill appends to existing rows. Without Clear, the previous month's rows would be
                ' inserted again under the new month.
                tb.Clear()
                adapter.Fill(tb)

                ' Every row from one procedure call shares this month value.
                insertcmd.Parameters("@MONTH").Value = CStr(i)
                For Each row In tb.Rows
                    insertcmd.Parameters("@ACC_NO").Value = row("ACC_NO")
                    insertcmd.Parameters("@ACC_NAME_THA").Value = row("ACC_NAME_THA")
                    insertcmd.Parameters("@ACC_NAME_ENG").Value = row("ACC_NAME_ENG")
                    insertcmd.Parameters("@ACC_TYPE").Value = row("ACC_TYPE")
                    insertcmd.Parameters("@THIS_COL1").Value = row("THIS_COL1")
                    insertcmd.Parameters("@THIS_COL2").Value = row("THIS_COL2")
                    insertcmd.Parameters("@PREV_COL1").Value = row("PREV_COL1")
                    insertcmd.Parameters("@PREV_COL2").Value = row("PREV_COL2")
                    insertcmd.ExecuteNonQuery()
                Next
            Next

            ReplaceReport(CrystalReportViewer1, Nothing)
            report = New GL18F_Report

            connInfo = New ConnectionInfo
            With connInfo
                .AllowCustomConnection = True
                .ServerName = CFDataSource
                .DatabaseName = CFDatabase
                .UserID = CFUser
                .Password = CFPasswd
                .Type = ConnectionInfoType.SQL
            End With

            ' Each report table gets the configured server, database and login before the viewer
            ' runs it.
            For Each table In report.Database.Tables
                table.LogOnInfo.ConnectionInfo = connInfo
                table.ApplyLogOnInfo(table.LogOnInfo)
            Next

            report.SetParameterValue("@LANG", RdoLang.EditValue)
            report.SetParameterValue("@BRANCHCODE", TbxBranchCode.EditValue)
            CrystalReportViewer1.ReportSource = report

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try


    End Sub
End Class
