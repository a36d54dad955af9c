' Fills the GL05A table month by month from the GL05A_SELECT stored procedure in one or both
' branch databases, then shows the Crystal report GL17A_Report built on that table. Load sets the
' connection string and default inputs. The button click clears GL05A, copies each month's rows
' into it, points every report table at the configured server and database, and passes the inputs
' as report parameters. The sqlconn field is shared by both handlers and opened only during the
' click.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class GL17A
    ''' <summary>
    ''' Its connection string is set once in Load; the click handler opens it and always closes it
    ''' in Finally.
    ''' </summary>
    Dim sqlconn As New SqlConnection

    Private Sub GL17A_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Turns the GL17A menu entry back on once this form closes.
        MainMenu.NavGL17A.Enabled = True
    End Sub

    Private Sub GL17A_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        ' Defaults cover a whole year, months 1 through 12.
        TbxMonthFrom.Text = "1"
        TbxMonthTo.Text = "12"
        RdoLang.SelectedIndex = 0
        TbxYear.Text = ACC_YEAR.ToString()
        ' The default branch follows the configured database: "M" for that exact name, "E" for any
        ' other. This code later chooses which procedure fills the table.
        If CFDatabase = "LORROZA_ACCOUNT" Then
            TbxBranchCode.Text = "M"
        Else
            TbxBranchCode.Text = "E"
        End If
    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Dim cmDelete As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim dam As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Dim cm As SqlClient.SqlCommand
        Dim i As Integer
        Try
            Cursor = Cursors.WaitCursor
            sqlconn.Open()

            da = New SqlClient.SqlDataAdapter
            da.SelectCommand = sqlconn.CreateCommand
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            ' Fully qualified name, so this branch "M" query runs in that database whatever
            ' database the connection opens.
            da.SelectCommand.CommandText = "LORROZA_ACCOUNT.DBO.[GL05A_SELECT]"
            da.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            da.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            da.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", "M")

            dam = New SqlClient.SqlDataAdapter
            dam.SelectCommand = sqlconn.CreateCommand
            dam.SelectCommand.CommandType = CommandType.StoredProcedure
            ' Same procedure in the _EV database, fixed to branch "E".
            dam.SelectCommand.CommandText = "LORROZA_ACCOUNT_EV.DBO.[GL05A_SELECT]"
            dam.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            dam.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            dam.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            dam.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", "E")

            cm = sqlconn.CreateCommand
            ' GL05A is unqualified, so rows go into the database named by the connection string.
            ' Every parameter is VarChar, and values come straight from the fetched columns.
            cm.CommandText = " insert into GL05A (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, BEGIN_AMT, CUR_DR_AMT, CUR_CR_AMT, IN_DR_AMT, IN_CR_AMT, BAL_DR_AMT, BAL_CR_AMT) " & _
               " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @BEGIN_AMT, @CUR_DR_AMT, @CUR_CR_AMT, @IN_DR_AMT, @IN_CR_AMT, @BAL_DR_AMT, @BAL_CR_AMT) "
            cm.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@BEGIN_AMT", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@CUR_DR_AMT", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@CUR_CR_AMT", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@IN_DR_AMT", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@IN_CR_AMT", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@BAL_DR_AMT", SqlDbType.VarChar, 255)
            cm.Parameters.Add("@BAL_CR_AMT", SqlDbType.VarChar, 255)

            dt = New DataTable
            cmDelete = sqlconn.CreateCommand
            ' Empties GL05A before refilling, so the report sees only this run's rows.
            cmDelete.CommandText = "delete GL05A"
            cmDelete.ExecuteNonQuery()

            ' Val reads the leading number and gives 0 for text such as "abc". From 1 to 12 runs
            ' twelve passes, each asking for a single month (BMONTH = EMONTH = i). If From is
            ' greater than To, no pass runs and GL05A stays empty.
            For i = CInt(Val(TbxMonthFrom.Text.Trim)) To CInt(Val(TbxMonthTo.Text.Trim))
                da.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                da.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                dam.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                dam.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                ' Clearing stops the previous month's rows from being inserted again.
                dt.Clear()
                If TbxBranchCode.Text.Trim = "M" Then
                    da.Fill(dt)
                ElseIf TbxBranchCode.Text.Trim = "E" Then
                    dam.Fill(dt)
                Else
                    da.Fill(dt)
                    dam.Fill(dt)
                End If

                cm.Parameters("@MONTH").Value = i.ToString

                ' Inserts one row at a time for the current month. Nothing wraps this in a
                ' transaction, so rows already written stay if a later step throws.
                For Each dr As DataRow In dt.Rows
                    cm.Parameters("@ACC_NO").Value = dr("ACC_NO")
                    cm.Parameters("@ACC_NAME_THA").Value = dr("ACC_NAME_THA")
                    cm.Parameters("@ACC_NAME_ENG").Value = dr("ACC_NAME_ENG")
                    cm.Parameters("@BEGIN_AMT").Value = dr("BEGIN_AMT")
                    cm.Parameters("@CUR_DR_AMT").Value = dr("CUR_DR_AMT")
                    cm.Parameters("@CUR_CR_AMT").Value = dr("CUR_CR_AMT")
                    cm.Parameters("@IN_DR_AMT").Value = dr("IN_DR_AMT")
                    cm.Parameters("@IN_CR_AMT").Value = dr("IN_CR_AMT")
                    cm.Parameters("@BAL_DR_AMT").Value = dr("BAL_DR_AMT")
                    cm.Parameters("@BAL_CR_AMT").Value = dr("BAL_CR_AMT")
                    cm.ExecuteNonQuery()

                Next
            Next


            Dim rptView As ReportDocument
            rptView = New GL17A_Report
            ' The logon is built from the configured settings, so the report reads GL05A from the
            ' same database the loop wrote to.
            Dim cnInfo As New ConnectionInfo
            cnInfo.AllowCustomConnection = True
            cnInfo.ServerName = CFDataSource
            cnInfo.DatabaseName = CFDatabase
            cnInfo.UserID = CFUser
            cnInfo.Password = CFPasswd
            cnInfo.Type = ConnectionInfoType.SQL

            Dim Table As CrystalDecisions.CrystalReports.Engine.Table
            For Each Table In rptView.Database.Tables
                Table.LogOnInfo.ConnectionInfo = cnInfo
                Table.ApplyLogOnInfo(Table.LogOnInfo)
            Next
            ' The months are passed as the raw trimmed text, not the parsed loop bounds.
            rptView.SetParameterValue("Language", RdoLang.EditValue)
            rptView.SetParameterValue("YEAR", TbxYear.Text.Trim())
            rptView.SetParameterValue("EMONTH", TbxMonthTo.Text.Trim())
            rptView.SetParameterValue("BMONTH", TbxMonthFrom.Text.Trim())

            ReplaceReport(CrystalReportViewer1, rptView)


        Catch ex As Exception
            ' Any error from any step shows only its message.
            MsgBox(ex.Message)
        Finally
            ' Runs on success or failure, so the connection can open again on the next click.
            sqlconn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
