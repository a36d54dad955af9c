''' <summary>
''' Runs a two-step monthly routine through SQL Server stored procedures. The check step fills
''' DataTable1 with whatever rows GL02F_CHECK returns, and the process step runs GL02F_EXEC.
''' Processing is enabled only after a check that returns no rows. Both steps pass the current
''' GlobalFunction accounting year and month and the logged-in user. Closing the form re-enables its
''' main menu entry.
''' </summary>
Public Class GL02F
    Private sqlconn As New SqlClient.SqlConnection

    Private Sub GL02F_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL02F.Enabled = True
    End Sub

    Private Sub GL02F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string must be set here, before either button uses the connection.
        Me.sqlconn.ConnectionString = CStr(Configuration.GetSqlConnString)
    End Sub

    Private Sub BtnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheck.Click
        Try
            Dim sqldt As New SqlClient.SqlDataAdapter
            sqldt.SelectCommand = Me.sqlconn.CreateCommand()
            sqldt.SelectCommand.CommandType = CommandType.StoredProcedure
            sqldt.SelectCommand.CommandText = "[GL02F_CHECK]"
            sqldt.SelectCommand.Parameters.AddWithValue("@P_ACC_YEAR", GlobalFunction.ACC_YEAR.ToString)
            sqldt.SelectCommand.Parameters.AddWithValue("@P_ACC_MONTH", GlobalFunction.ACC_MONTH.ToString)
            sqldt.SelectCommand.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)

            Me.DataTable1.Clear()
            ' Processing is disabled before the fill, so a check that finds rows or throws leaves
            ' it blocked.
            Me.BtnProcess.Enabled = False

            ' Fill opens and closes the connection itself, because the connection is closed at
            ' this point.
            sqldt.Fill(Me.DataTable1)

            ' Zero rows means the check passed. Any returned rows stay in DataTable1.
            If Me.DataTable1.Rows.Count = 0 Then
                Me.BtnProcess.Enabled = True
                MsgBox("ข้อมูลถูกต้อง สามารถประมวลผลได้")
            Else
                MsgBox("ข้อมูลไม่ถูกต้อง ไม่สามารถประมวลผลได้")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BtnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProcess.Click
        Try
            ' ExecuteNonQuery needs an open connection. The Finally block closes it even when the
            ' call fails.
            Me.sqlconn.Open()
            Dim sqlcmd As SqlClient.SqlCommand
            sqlcmd = Me.sqlconn.CreateCommand
            sqlcmd.CommandType = CommandType.StoredProcedure
            sqlcmd.CommandText = "[GL02F_EXEC]"
            sqlcmd.Parameters.AddWithValue("@P_ACC_YEAR", GlobalFunction.ACC_YEAR.ToString)
            sqlcmd.Parameters.AddWithValue("@P_ACC_MONTH", GlobalFunction.ACC_MONTH.ToString)
            sqlcmd.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)
            sqlcmd.ExecuteNonQuery()
            MsgBox("ประมวลผลเรียบร้อยแล้ว")
            ' Processing is disabled again after success, so the same period needs a new check
            ' before it can run again.
            Me.BtnProcess.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.sqlconn.Close()
        End Try
    End Sub
End Class
