' Runs the year-end closing for the current accounting year. On load, the form shows the current
' ACC_MONTH and ACC_YEAR and fills the branch combo from CS_ACCOUNT_BRANCH for the configured
' branch code. When Process is clicked, the user must confirm and the displayed month must be 12.
' GL_YEARMONTH_LOCK must then show the previous month and the current month as locked. After that,
' one transaction takes the closing flag, runs GL06_PROCESS_YEARLY, releases the flag and commits.
' Both handlers share the module-level sqlconn and open and close it themselves.
Imports System.Data.SqlClient
Public Class GL06

    ''' <summary>
    ''' Turns the main menu entry back on so this screen can be opened again once this instance is
    ''' closed.
    ''' </summary>
    Private Sub GL06_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL06.Enabled = True
    End Sub

    Private Sub GL06_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The connection string is assigned on every load because sqlconn is shared rather than
        ' owned by this form.
        sqlconn.ConnectionString = GetSqlConnString()

        ' The process check below reads TbxMonth.Text, so the period shown here decides whether
        ' the year-end run may start.
        TbxMonth.Text = ACC_MONTH.ToString
        TbxYear.Text = ACC_YEAR.ToString

        Try
            sqlconn.Open()

            ' โหลดข้อมูลลง Combo BRANCH_CODE
            Dim adp As New SqlDataAdapter
            adp.SelectCommand = sqlconn.CreateCommand
            ' Only rows whose ACC_BRANCH_CODE is one character long and equals CF_ACC_BRANCH_CODE
            ' are returned. For example, codes "1" and "HQ" appear as "1 - HQ".
            adp.SelectCommand.CommandText = "select (ACC_BRANCH_CODE + ' - ' + BRANCH_CODE) SHOW, ACC_BRANCH_CODE, BRANCH_CODE from CS_ACCOUNT_BRANCH where LEN(ACC_BRANCH_CODE) = 1 and ACC_BRANCH_CODE = @BRANCH_CODE"
            adp.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE)
            Dim dt As New DataTable
            adp.Fill(dt)
            CboBranch.DataSource = dt
            CboBranch.DisplayMember = "SHOW"
            CboBranch.ValueMember = "ACC_BRANCH_CODE"
            ' When no row matches, setting index 0 on an empty list throws. The Catch then shows
            ' the error, and Finally still closes the connection.
            CboBranch.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub


    Private Sub BtnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProcess.Click
        ' The month is padded to two digits, so 5 becomes "05". The year goes through implicit
        ' conversion with no padding.
        Dim v_acc_month As String = ACC_MONTH.ToString("00")
        Dim v_acc_year As String = ACC_YEAR
        ' The previous period wraps at January. ACC_MONTH 1 gives month "12" of ACC_YEAR minus 1,
        ' while ACC_MONTH 12 gives "11" of the same year.
        Dim v_before_month As String = IIf(ACC_MONTH = 1, "12", (ACC_MONTH - 1).ToString("00"))
        Dim v_before_year As String = IIf(ACC_MONTH = 1, (ACC_YEAR - 1).ToString, ACC_YEAR.ToString)

        ' Cancel is the default button, so pressing Enter aborts the run.
        If MessageBox.Show("ระบบจะทำการประมวลผลข้อมูลสิ้นปี สำหรับปี " & v_acc_year & vbCrLf & _
                              "ต้องการดำเนินการต่อใช่หรือไม่ ?", "ยืนยันการดำเนินการ", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' The text must be exactly "12", so values such as "012" or " 12" are rejected.
        If TbxMonth.Text <> "12" Then
            MsgBox("โปรดเลือก เดือน/ปี สำหรับแฟ้มใช้งาน เป็นเดือน 12 และปีที่ต้องการประมวลผล")
            Exit Sub
        End If

        'เช็คล็อคเดือน โดยเช็คเดือน ปีที่แล้ว กับเดือน ปี ปัจจุบัน
        Try
            sqlconn.Open()

            Dim cmd_lock As SqlClient.SqlCommand
            cmd_lock = sqlconn.CreateCommand
            ' The previous period must have a lock row with GL_LOCK_FLAG equal to "*". A missing
            ' row and any other flag both stop the run with the same message.
            cmd_lock.CommandText = "select GL_LOCK_FLAG from GL_YEARMONTH_LOCK where LOCK_YEAR = @V_BEFORE_YEAR and LOCK_MONTH = @V_BEFORE_MONTH"
            cmd_lock.Parameters.AddWithValue("@V_BEFORE_YEAR", v_before_year)
            cmd_lock.Parameters.AddWithValue("@V_BEFORE_MONTH", v_before_month)

            Dim dtr As SqlClient.SqlDataReader
            dtr = cmd_lock.ExecuteReader
            If dtr.Read Then
                If dtr.Item("GL_LOCK_FLAG").ToString = "*" Then

                Else
                    MsgBox("เดือน " & v_before_month _
                                & " - ปี " & v_before_year _
                                & " ที่ผ่านมา ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)" & vbCrLf & _
                                "ไม่สามารถประมวลผลเดือนนี้ได้")
                    Exit Sub
                End If
            Else
                MsgBox("เดือน " & v_before_month _
                                & " - ปี " & v_before_year _
                                & " ที่ผ่านมา ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)" & vbCrLf & _
                                "ไม่สามารถประมวลผลเดือนนี้ได้")
                Exit Sub
            End If
            dtr.Close()


            ' The command is reused with new parameter names added beside the old ones. The query
            ' binds only the names it references. This check requires month 12 of the closing year
            ' itself to be locked.
            cmd_lock.CommandText = "select GL_LOCK_FLAG from GL_YEARMONTH_LOCK where LOCK_YEAR = @P_ACC_YEAR and LOCK_MONTH = @P_ACC_MONTH"
            cmd_lock.Parameters.AddWithValue("@P_ACC_YEAR", v_acc_year)
            cmd_lock.Parameters.AddWithValue("@P_ACC_MONTH", v_acc_month)

            dtr = cmd_lock.ExecuteReader
            If dtr.Read Then
                If dtr.Item("GL_LOCK_FLAG").ToString = "*" Then

                Else
                    MsgBox("เดือน " & v_acc_month _
                                & " - ปี " & v_acc_year _
                                & " ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)" & vbCrLf & _
                                "ไม่สามารถประมวลผลสิ้นปีนี้ได้")
                    Exit Sub
                End If
            Else
                MsgBox("เดือน " & v_acc_month _
                                & " - ปี " & v_acc_year _
                                & " ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)" & vbCrLf & _
                                "ไม่สามารถประมวลผลสิ้นปีนี้ได้")
                Exit Sub
            End If
            dtr.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

        sqlconn.Open()
        ' All three procedure calls run on one transaction, so a failure in any of them undoes the
        ' others.
        Dim cmd_Lock_Flag As SqlClient.SqlCommand = sqlconn.CreateCommand
        Dim cmd_Process As SqlClient.SqlCommand = sqlconn.CreateCommand
        Dim cmd_Unlock_Flag As SqlClient.SqlCommand = sqlconn.CreateCommand

        Dim tran As SqlClient.SqlTransaction = sqlconn.BeginTransaction

        Try
            cmd_Lock_Flag.Connection = sqlconn
            ' SqlClient requires each command on a connection with a pending local transaction to
            ' carry that transaction, or execution throws.
            cmd_Lock_Flag.Transaction = tran
            cmd_Lock_Flag.CommandType = CommandType.StoredProcedure
            cmd_Lock_Flag.CommandText = "[CLOSE_FLAG_LOCK]"

            ' The flag is keyed by screen code "GL03" and the user. The unlock call passes the
            ' same pair so that the two calls match.
            cmd_Lock_Flag.Parameters.AddWithValue("@P_SCREEN_CODE", "GL03")
            cmd_Lock_Flag.Parameters.AddWithValue("@P_USER_ID", LoginUser)
            cmd_Lock_Flag.Parameters.Add("@OUT_IS_OK", SqlDbType.VarChar, 1)
            cmd_Lock_Flag.Parameters("@OUT_IS_OK").Direction = ParameterDirection.Output
            cmd_Lock_Flag.ExecuteNonQuery()
            ' A returned "N" means the flag could not be taken. The transaction is rolled back
            ' before anything has been processed.
            If cmd_Lock_Flag.Parameters("@OUT_IS_OK").Value.ToString = "N" Then
                MsgBox("มีผู้ใช้บางคนกำลังดำเนินการประมวลผลอยู่, โปรดรอคอยหรือดำเนินการ Reset Closing Flag" & vbCrLf & _
                        "Some User is Processing, Please Wait or Reset Closing Flag.")
                tran.Rollback()
                Exit Sub
            End If

            cmd_Process.Connection = sqlconn
            cmd_Process.Transaction = tran
            cmd_Process.CommandType = CommandType.StoredProcedure
            cmd_Process.CommandText = "[GL06_PROCESS_YEARLY]"
            ' Branch, year and month come from the global settings, not from the combo or text
            ' boxes on this form.
            cmd_Process.Parameters.AddWithValue("@P_BRANCH_CODE", CF_ACC_BRANCH_CODE)
            cmd_Process.Parameters.AddWithValue("@P_ACC_YEAR", ACC_YEAR)
            cmd_Process.Parameters.AddWithValue("@P_ACC_MONTH", ACC_MONTH)
            cmd_Process.Parameters.AddWithValue("@P_USER_ID", LoginUser)
            cmd_Process.ExecuteNonQuery()

            cmd_Unlock_Flag.Connection = sqlconn
            cmd_Unlock_Flag.Transaction = tran
            cmd_Unlock_Flag.CommandType = CommandType.StoredProcedure
            cmd_Unlock_Flag.CommandText = "[CLOSE_FLAG_UNLOCK]"

            cmd_Unlock_Flag.Parameters.AddWithValue("@P_SCREEN_CODE", "GL03")
            cmd_Unlock_Flag.Parameters.AddWithValue("@P_USER_ID", LoginUser)
            cmd_Unlock_Flag.Parameters.Add("@OUT_IS_OK", SqlDbType.VarChar, 1)
            cmd_Unlock_Flag.Parameters("@OUT_IS_OK").Direction = ParameterDirection.Output
            cmd_Unlock_Flag.ExecuteNonQuery()
            ' An "N" from the unlock call also rolls back the transaction, which discards the
            ' year-end work done by GL06_PROCESS_YEARLY.
            If cmd_Unlock_Flag.Parameters("@OUT_IS_OK").Value.ToString = "N" Then
                MsgBox("มีผู้ใช้บางคนกำลังดำเนินการประมวลผลอยู่, โปรดรอคอยหรือดำเนินการ Reset Closing Flag" & vbCrLf & _
                        "Some User is Processing, Please Wait or Reset Closing Flag.")
                tran.Rollback()
                Exit Sub
            End If

            ' The transaction commits only after both flag calls returned something other than "N"
            ' and no call threw.
            tran.Commit()

            MsgBox("ดำเนินการเรียบร้อยแล้ว")
            ' Disabling the button stops this form instance from running the year-end a second
            ' time.
            BtnProcess.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message)
            ' Any exception, including one raised inside a stored procedure, rolls back the whole
            ' transaction.
            tran.Rollback()
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

    End Sub
End Class
