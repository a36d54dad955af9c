' Builds a month-by-month report. On load, the form fills in default year, language and branch
' code. On click, it empties the GL05E work table. It then runs the GL05E_SELECT stored procedure
' once for each month in the entered range and copies every returned row into GL05E, tagged with
' that month. Finally it opens GL18E_Report against the configured database, passes the language
' and branch, and shows it in the viewer. The connection field is set once at load, opened per
' click and closed in Finally.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class GL18E

    Dim sqlconn As New SqlClient.SqlConnection

    Private Sub GL18E_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Makes the main menu entry usable again once this form has closed.
        MainMenu.NavGL18E.Enabled = True
    End Sub

    Private Sub GL18E_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString

        ' The default branch code depends on the configured database name: that one name gives "M"
        ' and any other gives "E". The user can still edit it.
        If CFDatabase = "LORROZA_ACCOUNT" Then
            TbxBranchCode.Text = "M"
        Else
            TbxBranchCode.Text = "E"
        End If
    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Dim i As Integer
        Dim strsql As String

        Try
            'open cn

            Cursor = Cursors.WaitCursor
            ' If Open throws, the Finally block still runs Close, which does nothing on a
            ' connection that is not open.
            sqlconn.Open()

            Dim adpt As New SqlDataAdapter()
            adpt.SelectCommand = sqlconn.CreateCommand()
            adpt.SelectCommand.CommandType = CommandType.StoredProcedure
            adpt.SelectCommand.CommandText = "[GL05E_SELECT]"
            ' The month parameters get no value here. The loop sets both of them to the same
            ' month, so each call covers a single month.
            adpt.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            adpt.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            ' Year and branch are read once and stay fixed for every month in the run.
            adpt.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            adpt.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)


            Dim sqlins As SqlClient.SqlCommand
            sqlins = sqlconn.CreateCommand

            strsql = " insert into GL05E (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, " & _
                     "THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " & _
                     " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, " & _
                     "@THIS_COL1, @THIS_COL2, @PREV_COL1, @PREV_COL2) "

            sqlins.CommandText = strsql
            sqlins.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            sqlins.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)

            Dim myTable As New DataTable()

            Dim sqldel As SqlClient.SqlCommand
            sqldel = sqlconn.CreateCommand
            ' Removes every row first, so the table holds only the months inserted by this run.
            sqldel.CommandText = "delete GL05E"
            sqldel.ExecuteNonQuery()


            Dim myRow As DataRow
            ' Val reads the leading number of the text, and blank text gives 0. For example, 3 to
            ' 5 runs months 3, 4 and 5. A From value above To runs no months, which leaves GL05E
            ' empty.
            For i = Val(TbxMonthFrom.Text.Trim) To Val(TbxMonthTo.Text.Trim)

                adpt.SelectCommand.Parameters("@BMONTH").Value = i.ToString()
                adpt.SelectCommand.Parameters("@EMONTH").Value = i.ToString()

                ' Fill adds to existing rows, so without this Clear each month would re-insert the
                ' rows of earlier months.
                myTable.Clear()
                adpt.Fill(myTable)

                sqlins.Parameters("@MONTH").Value = i.ToString()

                ' Each result row is inserted with the current month. Its values pass through as
                ' they are, including DBNull.
                For Each myRow In myTable.Rows
                    sqlins.Parameters("@ACC_NO").Value = myRow("ACC_NO")
                    sqlins.Parameters("@ACC_NAME_THA").Value = myRow("ACC_NAME_THA")
                    sqlins.Parameters("@ACC_NAME_ENG").Value = myRow("ACC_NAME_ENG")
                    sqlins.Parameters("@ACC_TYPE").Value = myRow("ACC_TYPE")
                    sqlins.Parameters("@THIS_COL1").Value = myRow("THIS_COL1")
                    sqlins.Parameters("@THIS_COL2").Value = myRow("THIS_COL2")
                    sqlins.Parameters("@PREV_COL1").Value = myRow("PREV_COL1")
                    sqlins.Parameters("@PREV_COL2").Value = myRow("PREV_COL2")
                    sqlins.ExecuteNonQuery()
                Next

            Next

            Dim objRpt As ReportDocument
            Dim myTable1 As Table

            objRpt = New GL18E_Report

            Dim CrConnInfo As New ConnectionInfo
            CrConnInfo.AllowCustomConnection = True
            CrConnInfo.ServerName = CFDataSource
            CrConnInfo.DatabaseName = CFDatabase
            CrConnInfo.UserID = CFUser
            CrConnInfo.Password = CFPasswd
            CrConnInfo.Type = ConnectionInfoType.SQL

            ' Every table in the report gets the same server, database and login, so the report
            ' reads the data just written.
            For Each myTable1 In objRpt.Database.Tables

                myTable1.LogOnInfo.ConnectionInfo = CrConnInfo
                myTable1.ApplyLogOnInfo(myTable1.LogOnInfo)

            Next


            objRpt.SetParameterValue("@LANG", RdoLang.EditValue)
            objRpt.SetParameterValue("@BRANCHCODE", TbxBranchCode.EditValue)
            ReplaceReport(CrystalReportViewer1, objRpt)

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' Runs on both success and failure, so the connection is released and the cursor
            ' restored.
            sqlconn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
