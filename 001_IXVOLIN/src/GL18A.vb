''' <summary>
''' For each month from the entered start to the entered end, the button calls the GL05A_SELECT
''' stored procedure and copies every returned row into the GL05A table, which it empties first. It
''' then points each table of a Crystal report at the configured server and shows the report in the
''' viewer. Load fills in the defaults and the connection string. Closing the form turns the main
''' menu entry back on.
''' </summary>
Public Class GL18A
    ''' <summary>
    ''' Shared by the button handler. Load sets its connection string, and each click opens it and
    ''' closes it in Finally.
    ''' </summary>
    Dim sqlconn As New SqlClient.SqlConnection
    Private Sub GL18A_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL18A.Enabled = True
    End Sub

    Private Sub GL18A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        Me.RdoLang.SelectedIndex = 0
        Me.TbxYear.Text = ACC_YEAR.ToString
        ' The branch code depends only on the configured database name: "M" for that one name, "E"
        ' for any other.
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

            Dim sqladp As New SqlClient.SqlDataAdapter
            sqladp.SelectCommand = sqlconn.CreateCommand
            sqladp.SelectCommand.CommandType = CommandType.StoredProcedure
            sqladp.SelectCommand.CommandText = "[GL05A_SELECT]"
            ' These two are left empty here. The month loop gives both the same value, so each
            ' call covers a single month.
            sqladp.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            sqladp.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            ' Year and branch are read once and stay fixed for every month in the run.
            sqladp.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            sqladp.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            Dim sqlcmd As SqlClient.SqlCommand
            sqlcmd = sqlconn.CreateCommand
            sqlcmd.CommandText = " insert into GL05A (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, BEGIN_AMT, " & _
                                "CUR_DR_AMT, CUR_CR_AMT, IN_DR_AMT, IN_CR_AMT, BAL_DR_AMT, BAL_CR_AMT) " & _
                                " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @BEGIN_AMT, " & _
                                "@CUR_DR_AMT, @CUR_CR_AMT, @IN_DR_AMT, @IN_CR_AMT, @BAL_DR_AMT, @BAL_CR_AMT) "
            ' The parameters are declared once and their values are replaced for each row. All are
            ' VarChar, so the amounts are sent as text.
            sqlcmd.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@BEGIN_AMT", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@CUR_DR_AMT", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@CUR_CR_AMT", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@IN_DR_AMT", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@IN_CR_AMT", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@BAL_DR_AMT", SqlDbType.VarChar, 255)
            sqlcmd.Parameters.Add("@BAL_CR_AMT", SqlDbType.VarChar, 255)

            Dim datatable1 As New DataTable
            Dim sqlcmd2 As SqlClient.SqlCommand
            sqlcmd2 = sqlconn.CreateCommand
            ' Emptying GL05A first means the report shows only this run's months. If a later step
            ' fails, the rows inserted up to that point stay in the table.
            sqlcmd2.CommandText = "delete GL05A"
            sqlcmd2.ExecuteNonQuery()

            Dim i As Integer
            ' Val reads leading digits and returns 0 for non-numeric text. For example, 3 and 5
            ' run months 3, 4 and 5. If From is greater than To, the loop never runs and GL05A
            ' stays empty.
            Dim iM1 As Integer = CInt(Val(TbxMonthFrom.Text.Trim))
            Dim iM2 As Integer = CInt(Val(TbxMonthTo.Text.Trim))
            For i = iM1 To iM2
                sqladp.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                sqladp.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                ' Fill appends rows, so without this Clear the previous month's rows would be
                ' inserted again under the new month.
                datatable1.Clear()
                sqladp.Fill(datatable1)
                sqlcmd.Parameters("@MONTH").Value = i.ToString
                Dim rowx As DataRow
                For Each rowx In datatable1.Rows
                    sqlcmd.Parameters("@ACC_NO").Value = rowx("ACC_NO")
                    sqlcmd.Parameters("@ACC_NAME_THA").Value = rowx("ACC_NAME_THA")
                    sqlcmd.Parameters("@ACC_NAME_ENG").Value = rowx("ACC_NAME_ENG")
                    sqlcmd.Parameters("@BEGIN_AMT").Value = rowx("BEGIN_AMT")
                    sqlcmd.Parameters("@CUR_DR_AMT").Value = rowx("CUR_DR_AMT")
                    sqlcmd.Parameters("@CUR_CR_AMT").Value = rowx("CUR_CR_AMT")
                    sqlcmd.Parameters("@IN_DR_AMT").Value = rowx("IN_DR_AMT")
                    sqlcmd.Parameters("@IN_CR_AMT").Value = rowx("IN_CR_AMT")
                    sqlcmd.Parameters("@BAL_DR_AMT").Value = rowx("BAL_DR_AMT")
                    sqlcmd.Parameters("@BAL_CR_AMT").Value = rowx("BAL_CR_AMT")
                    sqlcmd.ExecuteNonQuery()
                Next
            Next

            Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = New GL18A_Report

            Dim crconinfo As New CrystalDecisions.Shared.ConnectionInfo
            crconinfo.AllowCustomConnection = True
            crconinfo.ServerName = CFDataSource
            crconinfo.DatabaseName = CFDatabase
            crconinfo.UserID = CFUser
            crconinfo.Password = CFPasswd
            crconinfo.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
            Dim table As CrystalDecisions.CrystalReports.Engine.Table
            ' Every report table gets the same server, database and login, so the report reads the
            ' GL05A rows just written.
            For Each table In report.Database.Tables
                table.LogOnInfo.ConnectionInfo = crconinfo
                table.ApplyLogOnInfo(table.LogOnInfo)
            Next

            ' The language is taken from the radio group, which Load sets to its first item.
            report.SetParameterValue("@LANG", Me.RdoLang.EditValue)

            ReplaceReport(Me.CrystalReportViewer1, report)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Closing here, even after an error, lets the next click call Open again without
            ' failing on an already open connection.
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
