' Runs the general-ledger month-end process for the current accounting month after the user
' confirms. On load the form shows the accounting month and year and fills the branch combo from
' the configured branch. On Process it reads GL_YEARMONTH_LOCK: the previous month must already be
' locked and the current month must not be. It then runs three stored procedures in one
' transaction: claim the GL03 closing flag, process the month, release the flag. All database work
' shares the form's sqlconn, which is opened and closed around each phase, and closing the form
' re-enables the main-menu entry.
Imports System.Data.SqlClient

Public Class GL03

    Private Sub GL03_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Turns the main menu's GL03 entry back on once this form is closed.
        MainMenu.NavGL03.Enabled = True
    End Sub

    Private Sub GL03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'conn
        sqlconn.ConnectionString = GetSqlConnString()

        'แสดง เดือน ปี 
        TbxMonth.Text = GlobalFunction.ACC_MONTH.ToString()
        TbxYear.Text = GlobalFunction.ACC_YEAR.ToString()

        'ฟิว Combo รหัสสาขา
        Try

            sqlconn.Open()

            'ฟิวคอมโบ รหัสสาขา 1)
            Dim DA As New SqlDataAdapter
            DA.SelectCommand = sqlconn.CreateCommand
            ' Each combo row's text is the account branch code, a dash, then the branch code; only
            ' one-character account branch codes equal to the configured code match, so the list
            ' holds only that branch.
            DA.SelectCommand.CommandText = "select (ACC_BRANCH_CODE + ' - ' + BRANCH_CODE) SHOW, ACC_BRANCH_CODE, BRANCH_CODE from CS_ACCOUNT_BRANCH" & _
                                           " where LEN(ACC_BRANCH_CODE) = 1 and ACC_BRANCH_CODE = @BRANCH_CODE"
            DA.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", Configuration.CF_ACC_BRANCH_CODE)

            Dim DT As New DataTable
            DA.Fill(DT)

            CboBranch.DataSource = DT
            CboBranch.DisplayMember = "SHOW"
            CboBranch.ValueMember = "ACC_BRANCH_CODE"
            ' If no row matched, selecting index 0 throws, and the Catch below shows the error
            ' message instead.
            CboBranch.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Closes the connection whether or not filling the combo succeeded.
            sqlconn.Close()
        End Try

    End Sub

    Private Sub BtnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProcess.Click
        'ผู้ใช้ระบบยืนยัน 
        'ดำเนินการต่อ 1_yes 2_NO
        Dim _P_ACC_MONTH As String = GlobalFunction.ACC_MONTH.ToString("00")
        ' The year goes in unpadded, while the month is zero-padded to two digits, so both match
        ' the LOCK_YEAR and LOCK_MONTH text used in the checks below.
        Dim _P_ACC_YEAR As String = GlobalFunction.ACC_YEAR
        ' Previous period: month 1 wraps to "12" of the year before, while month 7 gives "06" of
        ' the same year.
        Dim _V_BEFORE_MONTH As String = IIf(GlobalFunction.ACC_MONTH = 1, "12", (GlobalFunction.ACC_MONTH - 1).ToString("00"))
        Dim _V_BEFORE_YEAR As String = IIf(GlobalFunction.ACC_MONTH = 1, (GlobalFunction.ACC_YEAR - 1).ToString, GlobalFunction.ACC_YEAR.ToString)

        ' Cancel is the default button, so pressing Enter aborts without touching the database.
        If MessageBox.Show("ระบบจะทำการประมวลผลข้อมูลสิ้นเดือน สำหรับเดือน " + _P_ACC_MONTH + " - ปี " + _P_ACC_YEAR _
                           + vbCrLf + "ต้องการดำเนินการต่อใช่หรือไม่ ?", "ยืนยันการดำเนินการ", MessageBoxButtons.OKCancel, _
                           MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub

        Try
            sqlconn.Open()

            'check lock เดือน ที่ผ่านมา ( มีการประมวลผลสิ้นเดือนหรือยัง ) 
            Dim COMM_CHK As SqlCommand
            COMM_CHK = sqlconn.CreateCommand
            COMM_CHK.CommandText = "select GL_LOCK_FLAG from GL_YEARMONTH_LOCK where LOCK_YEAR = @V_BEFORE_YEAR and LOCK_MONTH = @V_BEFORE_MONTH"
            COMM_CHK.Parameters.AddWithValue("@V_BEFORE_YEAR", _V_BEFORE_YEAR)
            COMM_CHK.Parameters.AddWithValue("@V_BEFORE_MONTH", _V_BEFORE_MONTH)
            Dim R As SqlDataReader = COMM_CHK.ExecuteReader

            ' The previous month must have a row whose GL_LOCK_FLAG is "*"; a missing row or any
            ' other flag stops processing.
            If R.Read Then
                If R("GL_LOCK_FLAG").ToString = "*" Then
                Else
                    'เดือน ที่ผ่านมา ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)
                    MsgBox("เดือน " + _V_BEFORE_MONTH + " - ปี " + _V_BEFORE_YEAR + " ที่ผ่านมา ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)" + vbCrLf + _
                           "ไม่สามารถประมวลผลเดือนนี้ได้")
                    ' Leaving from inside the Try still runs the Finally, so the connection is
                    ' closed.
                    Exit Sub
                End If
            Else
                'เดือน ที่ผ่านมา ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)
                MsgBox("เดือน " + _V_BEFORE_MONTH + " - ปี " + _V_BEFORE_YEAR + " ที่ผ่านมา ยังไม่มีการล็อคข้อมูล (อาจจะยังไม่ได้ประมวลผลสิ้นเดือน)" + vbCrLf + _
                       "ไม่สามารถประมวลผลเดือนนี้ได้")
                Exit Sub
            End If
            R.Close()

            'check lock เดือน ปัจจุบัน ( ไม่ให้มีการประมวลผลสิ้นเดือนซ้ำ )
            COMM_CHK.CommandText = "select GL_LOCK_FLAG from GL_YEARMONTH_LOCK where LOCK_YEAR = @P_ACC_YEAR and LOCK_MONTH = @P_ACC_MONTH"
            ' The command keeps the previous-month parameters as well; the new query text refers
            ' only to these two new names.
            COMM_CHK.Parameters.AddWithValue("@P_ACC_YEAR", _P_ACC_YEAR)
            COMM_CHK.Parameters.AddWithValue("@P_ACC_MONTH", _P_ACC_MONTH)
            R = COMM_CHK.ExecuteReader

            ' A missing row for the current month is allowed; only an existing "*" flag blocks a
            ' repeat run.
            If R.Read Then
                If R("GL_LOCK_FLAG").ToString = "*" Then
                    'เดือน ปัจจุบัน มีการล็อคข้อมูลแล้ว (อาจจะมีการประมวลผลสิ้นเดือนแล้ว)
                    MsgBox("เดือน " + _P_ACC_MONTH + " - ปี " + _P_ACC_YEAR + " มีการล็อคข้อมูลแล้ว (อาจจะมีการประมวลผลสิ้นเดือนแล้ว)" + vbCrLf + _
                           "ไม่สามารถประมวลผลเดือนนี้ได้ ต้องดำเนินการปลดล็อคก่อน")
                    Exit Sub
                End If
            End If
            R.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

        sqlconn.Open()

        Dim chkComm As SqlCommand = sqlconn.CreateCommand
        Dim lockComm As SqlCommand = sqlconn.CreateCommand
        Dim unlockComm As SqlCommand = sqlconn.CreateCommand
        ' All three procedures run in this one transaction, so the monthly processing and both
        ' flag changes commit or roll back together.
        Dim sqltrans As SqlTransaction = sqlconn.BeginTransaction

        Try
            ' 1 - เช็คคนใช้ ( CLOSE_FLAG_LOCK )
            chkComm.Connection = sqlconn
            chkComm.Transaction = sqltrans
            chkComm.CommandType = CommandType.StoredProcedure
            chkComm.CommandText = "[CLOSE_FLAG_LOCK]"
            chkComm.Parameters.AddWithValue("@P_SCREEN_CODE", "GL03")
            chkComm.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)
            chkComm.Parameters.Add("@OUT_IS_OK", SqlDbType.VarChar, 1)
            chkComm.Parameters("@OUT_IS_OK").Direction = ParameterDirection.Output
            chkComm.ExecuteNonQuery()
            ' "N" means CLOSE_FLAG_LOCK did not grant the GL03 closing flag to this user; the
            ' rollback undoes the transaction before returning.
            If chkComm.Parameters("@OUT_IS_OK").Value.ToString = "N" Then
                MsgBox("มีผู้ใช้บางคนกำลังดำเนินการประมวลผลอยู่, โปรดรอคอยหรือดำเนินการ Reset Closing Flag" + vbCrLf + _
                       "Some User is Processing, Please Wait or Reset Closing Flag.")
                sqltrans.Rollback()
                Exit Sub
            End If

            ' 2 - ประมวลผลสิ้นเดือน ( GL03 )
            lockComm.Connection = sqlconn
            lockComm.Transaction = sqltrans
            lockComm.CommandType = CommandType.StoredProcedure
            lockComm.CommandText = "[GL03_PROCESS_MONTHLY]"
            lockComm.Parameters.AddWithValue("@P_BRANCH_CODE", Configuration.CF_ACC_BRANCH_CODE)
            ' Year and month are passed here as numbers, not as the padded strings used for the
            ' lock checks.
            lockComm.Parameters.AddWithValue("@P_ACC_YEAR", GlobalFunction.ACC_YEAR)
            lockComm.Parameters.AddWithValue("@P_ACC_MONTH", GlobalFunction.ACC_MONTH)
            lockComm.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)
            lockComm.ExecuteNonQuery()


            ' 3 - ปลดล็อค (CLOSE_FLAG_UNLOCK)
            unlockComm.Connection = sqlconn
            unlockComm.Transaction = sqltrans
            unlockComm.CommandType = CommandType.StoredProcedure
            unlockComm.CommandText = "[CLOSE_FLAG_UNLOCK]"
            unlockComm.Parameters.AddWithValue("@P_SCREEN_CODE", "GL03")
            unlockComm.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)
            unlockComm.Parameters.Add("@OUT_IS_OK", SqlDbType.VarChar, 1)
            unlockComm.Parameters("@OUT_IS_OK").Direction = ParameterDirection.Output
            unlockComm.ExecuteNonQuery()
            ' A refusal to release the flag is handled the same way, and the rollback also
            ' discards the monthly processing done in step 2.
            If unlockComm.Parameters("@OUT_IS_OK").Value.ToString = "N" Then
                MsgBox("มีผู้ใช้บางคนกำลังดำเนินการประมวลผลอยู่, โปรดรอคอยหรือดำเนินการ Reset Closing Flag" + vbCrLf + _
                       "Some User is Processing, Please Wait or Reset Closing Flag.")
                sqltrans.Rollback()
                Exit Sub
            End If

            sqltrans.Commit()

            MsgBox("ดำเนินการเรียบร้อยแล้ว")
            ' Disabling the button after a commit stops a second run from this same form instance.
            BtnProcess.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Any exception from the three procedures is shown to the user, and then the whole
            ' transaction is rolled back.
            sqltrans.Rollback()
        Finally
            sqlconn.Close()
        End Try

    End Sub
 
End Class
