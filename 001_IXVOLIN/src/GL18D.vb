' Builds a monthly general-ledger report. Each click empties the GL05D work table, then runs the
' GL05D_SELECT stored procedure once for each month in the entered range, for the given year and
' branch. Every returned row is copied into GL05D, tagged with its month. The Crystal report is
' then pointed at the configured server and shown in the chosen language. One connection field is
' opened per click and closed in Finally.
Imports System.Data.SqlClient
Public Class GL18D
    Dim sqlconn As New SqlConnection

    Private Sub GL18D_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Turns the main menu's entry for this form back on once the form closes.
        MainMenu.NavGL18D.Enabled = True
    End Sub

    Private Sub GL18D_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString()
        ' The branch code defaults to M for one specific database name and to E for any other; the
        ' user can still edit the box before viewing.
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
            ' Get this year info
            Dim daGetCur As New SqlDataAdapter
            daGetCur.SelectCommand = sqlconn.CreateCommand
            daGetCur.SelectCommand.CommandType = CommandType.StoredProcedure
            daGetCur.SelectCommand.CommandText = "[GL05D_SELECT]"
            ' Both month bounds are left empty here and set to the same month in each loop pass,
            ' so every procedure call covers exactly one month.
            daGetCur.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            daGetCur.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            daGetCur.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            daGetCur.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)
            ' Insert into work table
            Dim cmdInsert As SqlCommand
            cmdInsert = sqlconn.CreateCommand
            cmdInsert.CommandText = " insert into GL05D (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " & _
                " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, @THIS_COL1, @THIS_COL2, @PREV_COL1, @PREV_COL2) "
            cmdInsert.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            cmdInsert.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)

            Dim daTable As New DataTable
            Dim cmdDelete As SqlCommand
            cmdDelete = sqlconn.CreateCommand
            ' Every row is deleted first, so the work table holds only this run's months and
            ' nothing from an earlier run mixes in.
            cmdDelete.CommandText = "delete GL05D"
            cmdDelete.ExecuteNonQuery()
            ' Val gives 0 for blank or non-numeric text, and if From is greater than To the loop
            ' never runs. For example, 3 to 5 calls the procedure three times, with "3", "4" and
            ' "5".
            For i As Integer = Val(TbxMonthFrom.Text.Trim) To Val(TbxMonthTo.Text.Trim)
                daGetCur.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                daGetCur.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                ' Fill appends rows, so clearing here keeps the previous month's rows from being
                ' inserted again under the new month.
                daTable.Clear()
                daGetCur.Fill(daTable)

                ' The month is set once per pass, and every row inserted in that pass shares it.
                cmdInsert.Parameters("@MONTH").Value = i.ToString
                For Each dr As DataRow In daTable.Rows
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

            Dim myReport As New GL18D_Report
            Dim connInfo As New CrystalDecisions.Shared.ConnectionInfo()
            With connInfo
                .AllowCustomConnection = True
                .ServerName = CFDataSource
                .DatabaseName = CFDatabase
                .UserID = CFUser
                .Password = CFPasswd
                .Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
            End With

            ' Each report table gets this logon info, so the report reads from the configured
            ' server and database rather than whatever it was designed against.
            For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myReport.Database.Tables
                myTable.LogOnInfo.ConnectionInfo = connInfo
                myTable.ApplyLogOnInfo(myTable.LogOnInfo)
            Next
            ' The language comes from the radio group, whose first option is selected on load.
            myReport.SetParameterValue("@LANG", RdoLang.EditValue)

            ReplaceReport(CrystalReportViewer1, myReport)
        Catch ex As Exception
            ' Any failure only shows its message; rows already inserted stay in the work table,
            ' since no transaction wraps the inserts.
            MsgBox(ex.Message)
        Finally
            ' Runs on success and on failure, so the connection is closed and the cursor restored
            ' either way.
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
