' Builds a month-by-month general ledger report from the form's year, month range and branch code.
' On a button click it empties the GL05D work table and runs a GL05D_SELECT stored procedure once
' for each month in the range. The procedure comes from one of two databases, chosen by branch
' code, and each returned row is copied into GL05D tagged with its month. A Crystal Reports
' document then logs its tables on with the configured connection settings, receives the form's
' inputs as parameters, and is shown in the viewer. The form's connection is configured on load
' and opened only for the duration of one click.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class GL17D
    ''' <summary>
    ''' Load sets the connection string; the click handler opens this connection and closes it again
    ''' each time.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Private Sub GL17D_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL17D.Enabled = True
        ReplaceReport(CrystalReportViewer1, Nothing)
    End Sub

    Private Sub GL17D_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        TbxMonthFrom.Text = "1"
        TbxMonthTo.Text = "12"
        RdoLang.SelectedIndex = 0
        TbxYear.Text = GlobalFunction.ACC_YEAR.ToString()

        ' The default branch code follows the configured database name: M for that database, E for
        ' any other.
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

            Dim daM As New SqlDataAdapter
            daM.SelectCommand = sqlconn.CreateCommand
            daM.SelectCommand.CommandType = CommandType.StoredProcedure
            ' The two adapters differ only in which database holds the procedure. The month
            ' parameters are added without values and are filled on each pass of the month loop.
            daM.SelectCommand.CommandText = "LORROZA_ACCOUNT.DBO.[GL05D_SELECT]"
            daM.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            daM.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            daM.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            daM.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            Dim daE As New SqlDataAdapter
            daE.SelectCommand = sqlconn.CreateCommand
            daE.SelectCommand.CommandType = CommandType.StoredProcedure
            daE.SelectCommand.CommandText = "LORROZA_ACCOUNT_EV.DBO.[GL05D_SELECT]"
            daE.SelectCommand.Parameters.Add("@BMONTH", SqlDbType.VarChar, 255)
            daE.SelectCommand.Parameters.Add("@EMONTH", SqlDbType.VarChar, 255)
            daE.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYear.Text.Trim)
            daE.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", TbxBranchCode.Text.Trim)

            ' Prepared once and re-executed for every row, with only its parameter values changed.
            ' Every column is sent as VarChar.
            Dim cmd_GL05D As SqlCommand = sqlconn.CreateCommand
            cmd_GL05D.CommandText = " insert into GL05D (MONTH, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2) " & _
                                    " values (@MONTH, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE, @THIS_COL1, @THIS_COL2, @PREV_COL1, @PREV_COL2) "
            cmd_GL05D.Parameters.Add("@MONTH", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@ACC_NO", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@ACC_NAME_THA", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@ACC_NAME_ENG", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@ACC_TYPE", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@THIS_COL1", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@THIS_COL2", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@PREV_COL1", SqlDbType.VarChar, 255)
            cmd_GL05D.Parameters.Add("@PREV_COL2", SqlDbType.VarChar, 255)


            Dim dt As New DataTable
            Dim cmd As SqlCommand = sqlconn.CreateCommand
            ' Empties GL05D before filling it, so rows left from a previous click are gone before
            ' this run's months are inserted.
            cmd.CommandText = "delete GL05D"
            cmd.ExecuteNonQuery()

            ' Val reads the leading number in each box, so "1" to "12" gives twelve passes. If the
            ' from month is greater than the to month, the body never runs and GL05D stays empty.
            For i As Integer = CInt(Val(TbxMonthFrom.Text.Trim)) To CInt(Val(TbxMonthTo.Text.Trim))

                ' Begin and end month are the same value, so each call asks the procedure for
                ' month i alone.
                daM.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                daM.SelectCommand.Parameters("@EMONTH").Value = i.ToString
                daE.SelectCommand.Parameters("@BMONTH").Value = i.ToString
                daE.SelectCommand.Parameters("@EMONTH").Value = i.ToString

                ' Clear drops the previous month's rows before refilling. Branch M or A reads
                ' through daM and E through daE. Any other code fills nothing, so no rows are
                ' inserted for that month.
                dt.Clear()
                If TbxBranchCode.Text.Trim = "M" Or TbxBranchCode.Text.Trim = "A" Then
                    daM.Fill(dt)
                ElseIf TbxBranchCode.Text.Trim = "E" Then
                    daE.Fill(dt)
                End If

                ' MONTH is set once per month, while the inner loop overwrites the other
                ' parameters for each row.
                cmd_GL05D.Parameters("@MONTH").Value = i.ToString
                For Each dr As DataRow In dt.Rows
                    cmd_GL05D.Parameters("@ACC_NO").Value = dr("ACC_NO")
                    cmd_GL05D.Parameters("@ACC_NAME_THA").Value = dr("ACC_NAME_THA")
                    cmd_GL05D.Parameters("@ACC_NAME_ENG").Value = dr("ACC_NAME_ENG")
                    cmd_GL05D.Parameters("@ACC_TYPE").Value = dr("ACC_TYPE")
                    cmd_GL05D.Parameters("@THIS_COL1").Value = dr("THIS_COL1")
                    cmd_GL05D.Parameters("@THIS_COL2").Value = dr("THIS_COL2")
                    cmd_GL05D.Parameters("@PREV_COL1").Value = dr("PREV_COL1")
                    cmd_GL05D.Parameters("@PREV_COL2").Value = dr("PREV_COL2")
                    cmd_GL05D.ExecuteNonQuery()
                Next

            Next


            Dim crpt As New GL17D_Report

            ' The configured server, database, user and password are applied to every table in the
            ' report.
            Dim crconinfo As New ConnectionInfo()
            With crconinfo
                .AllowCustomConnection = True
                .ServerName = CFDataSource
                .DatabaseName = CFDatabase
                .UserID = CFUser
                .Password = CFPasswd
                .Type = ConnectionInfoType.SQL
            End With

            Dim tables As CrystalDecisions.CrystalReports.Engine.Tables = crpt.Database.Tables
            Dim ctable As CrystalDecisions.CrystalReports.Engine.Table
            For Each ctable In tables
                ctable.LogOnInfo.ConnectionInfo = crconinfo
                ctable.ApplyLogOnInfo(ctable.LogOnInfo)
            Next

            ' The report parameters repeat the form's inputs as trimmed text.
            crpt.SetParameterValue("Language", RdoLang.EditValue)
            crpt.SetParameterValue("YEAR", TbxYear.Text.Trim())
            crpt.SetParameterValue("EMONTH", TbxMonthTo.Text.Trim())
            crpt.SetParameterValue("BMONTH", TbxMonthFrom.Text.Trim())

            ReplaceReport(CrystalReportViewer1, crpt)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
            Cursor = Cursors.Default
        End Try

    End Sub
End Class
