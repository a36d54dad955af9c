' Runs a month-end stored procedure for the current accounting year and month inside a
' transaction, then shows the sales journal history rows for a customer code range. On load the
' form presets that range to the lowest and highest customer codes, and it disables Execute when
' checkMonthYear rejects the period. Leaving either code box looks up the customer name, and
' checkRequiredData relies on those names being filled before Execute may run. All database work
' shares the single sqlconn, which each method opens and closes itself. Because of this, no method
' may call another database method while the connection is open.
Imports System.Data.SqlClient

Public Class GL02E

    ''' <summary>
    ''' Every method shares this connection, and its connection string is set only in Load, so no
    ''' query can run before Load.
    ''' </summary>
    Dim sqlconn As New SqlConnection

    Private Sub GL02E_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables this form's entry on the main menu when the form closes.
        MainMenu.navGL02E.Enabled = True
    End Sub

    Private Sub GL02E_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()

        ' The customer range still loads when the period is rejected; only Execute is blocked.
        If Not checkMonthYear(ACC_MONTH, ACC_YEAR) Then
            btnExecute.Enabled = False
        End If

        loadCustomer()
    End Sub

    Private Sub clearControl()
        tbxCustCodeFrom.Text = ""
        tbxCustCodeTo.Text = ""
        tbxCustNameFrom.Text = ""
        tbxCustNameTo.Text = ""

        tbxPattern.Text = ""
        ' 1 is the smallest digit count that checkRequiredData accepts.
        spinDigit.Value = 1
        tbxStartNo.Text = ""

        journalTable.Clear()

    End Sub

    Private Sub loadCustomer()
        Try
            sqlconn.Open()
            Dim sqlcmd1 As SqlCommand
            Dim sqlreader1 As SqlDataReader
            sqlcmd1 = sqlconn.CreateCommand
            ' The lowest code in ascending order becomes the default start of the range, and the
            ' next query supplies the highest code as the end, so the defaults cover every
            ' customer; with no customers both boxes are blanked.
            sqlcmd1.CommandText = "SELECT TOP 1 CUST_CODE, CUST_NAME FROM CS_CUSTOMER ORDER BY CUST_CODE ASC"
            sqlreader1 = sqlcmd1.ExecuteReader
            If sqlreader1.Read Then
                tbxCustCodeFrom.Text = sqlreader1.Item("CUST_CODE").ToString.Trim
                tbxCustNameFrom.Text = sqlreader1.Item("CUST_NAME").ToString.Trim
            Else
                tbxCustCodeFrom.Text = ""
                tbxCustNameFrom.Text = ""
            End If
            ' The reader must be closed before the second command runs, because a connection
            ' without multiple active result sets allows only one open reader at a time.
            sqlreader1.Close()

            Dim sqlcmd As SqlCommand
            Dim sqlreader As SqlDataReader
            sqlcmd = sqlconn.CreateCommand
            sqlcmd.CommandText = "SELECT TOP 1 CUST_CODE, CUST_NAME FROM CS_CUSTOMER ORDER BY CUST_CODE DESC"
            sqlreader = sqlcmd.ExecuteReader
            If sqlreader.Read Then
                tbxCustCodeTo.Text = sqlreader.Item("CUST_CODE").ToString.Trim
                tbxCustNameTo.Text = sqlreader.Item("CUST_NAME").ToString.Trim
            Else
                tbxCustCodeTo.Text = ""
                tbxCustNameTo.Text = ""
            End If
            sqlreader.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs even after an exception, so the next method's Open does not fail on an already
            ' open connection.
            sqlconn.Close()
        End Try
    End Sub

    Private Sub FillGrid()
        Try
            sqlconn.Open()
            Dim sqlDA As New SqlDataAdapter
            sqlDA.SelectCommand = sqlconn.CreateCommand
            ' The range is an inclusive string comparison under the column's collation: From C001
            ' To C010 includes C005, while a From value greater than To returns no rows.
            sqlDA.SelectCommand.CommandText = "SELECT ACC_YEAR, ACC_MONTH, CUST_CODE, TRANS_NO, TOTAL_WT, TOTAL_AMT, TOTAL_VAT, RUNNING_PATTERN, RUNNING_DIGIT, RUNNING_BEGIN " & _
                " FROM GL_SALES_JOURNAL_HISTORY " & _
                " WHERE ACC_YEAR = @ACC_YEAR " & _
                " AND ACC_MONTH = @ACC_MONTH " & _
                " AND CUST_CODE >= @CUST_CODE_FROM " & _
                " AND CUST_CODE <= @CUST_CODE_TO " & _
                " ORDER BY CUST_CODE ASC "

            sqlDA.SelectCommand.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)
            sqlDA.SelectCommand.Parameters.AddWithValue("@ACC_MONTH", ACC_MONTH)
            sqlDA.SelectCommand.Parameters.AddWithValue("@CUST_CODE_FROM", tbxCustCodeFrom.Text)
            sqlDA.SelectCommand.Parameters.AddWithValue("@CUST_CODE_TO", tbxCustCodeTo.Text)

            ' Fill adds to whatever the table already holds, so the earlier result is cleared
            ' first.
            journalTable.Clear()

            sqlDA.Fill(journalTable)
            If journalTable.Rows.Count = 0 Then
                MsgBox("ไม่มีข้อมูลการขายตามเงื่อนไขที่ระบุ กรุณาตรวจสอบ")
                ' Exit Sub inside Try still runs Finally, so the connection is closed.
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    Private Sub tbxCustCodeFrom_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxCustCodeFrom.Leave
        ' An empty code is not looked up, and the name box keeps its current text.
        If tbxCustCodeFrom.Text = "" Then
            Exit Sub
        End If

        Try
            sqlconn.Open()
            Dim sqlCMD As SqlCommand
            Dim sqlRD As SqlDataReader

            sqlCMD = sqlconn.CreateCommand
            sqlCMD.CommandText = "select CUST_NAME from CS_CUSTOMER where CUST_CODE = @CUST_CODE"
            sqlCMD.Parameters.AddWithValue("@CUST_CODE", tbxCustCodeFrom.Text)

            sqlRD = sqlCMD.ExecuteReader()

            If sqlRD.Read Then
                ' Only the first matching row is used.
                tbxCustNameFrom.Text = sqlRD("CUST_NAME").ToString
            Else
                tbxCustNameFrom.Text = ""
                MsgBox("ไม่พบ CUSTOMER นี้ ในระบบ")
                ' An unknown code blanks the name box and sends focus back to the code box.
                tbxCustCodeFrom.Focus()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Sub tbxCustCodeTo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxCustCodeTo.Leave
        ' Same lookup as for the start code, applied to the end of the range.
        If tbxCustCodeTo.Text = "" Then
            Exit Sub
        End If

        Try
            sqlconn.Open()
            Dim sqlCMD As SqlCommand
            Dim sqlRD As SqlDataReader

            sqlCMD = sqlconn.CreateCommand
            sqlCMD.CommandText = "select CUST_NAME from CS_CUSTOMER where CUST_CODE = @CUST_CODE"
            sqlCMD.Parameters.AddWithValue("@CUST_CODE", tbxCustCodeTo.Text)

            sqlRD = sqlCMD.ExecuteReader()

            If sqlRD.Read Then
                tbxCustNameTo.Text = sqlRD("CUST_NAME").ToString
            Else
                tbxCustNameTo.Text = ""
                MsgBox("ไม่พบ CUSTOMER นี้ ในระบบ")
                tbxCustCodeTo.Focus()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub
    Private Function checkRequiredData() As Boolean
        ' The name boxes are filled only by the load defaults or by a successful code lookup, so
        ' an empty name means the code was never confirmed.
        If tbxCustNameFrom.Text = "" Then
            MessageBox.Show("ต้องกรอกข้อมูลรหัสลูกค้าเริ่มต้น.", "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxCustNameFrom.Focus()
            Return False
        End If

        If tbxCustNameTo.Text = "" Then
            MessageBox.Show("ต้องกรอกข้อมูลรหัสลูกค้าสิ้นสุด.", "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxCustNameTo.Focus()
            Return False
        End If

        If tbxPattern.Text = "" Then
            MessageBox.Show("ต้องกรอกรูปแบบการสร้างรหัส.", "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxPattern.Focus()
            Return False
        End If

        ' This guards against a zero or negative value even if the spin control's own limits would
        ' allow it.
        If spinDigit.Value <= 0 Then
            MessageBox.Show("ต้องกรอกจำนวนหลักที่จะใช้สร้างรหัส มากกว่าหรือเท่ากับ 1.", "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            spinDigit.Focus()
            Return False
        End If

        If tbxStartNo.Text = "" Then
            MessageBox.Show("ต้องกรอกหมายเลขเริ่มต้นที่จะเริ่มสร้างรหัส", "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxStartNo.Focus()
            Return False
        End If


        Return True
    End Function

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim isComplete As Boolean = False
        ' The period is checked again at click time, because it may have become invalid since the
        ' form was loaded.
        If Not checkMonthYear(ACC_MONTH, ACC_YEAR) Then
            btnExecute.Enabled = False
            Exit Sub
        End If
        If Not checkRequiredData() Then
            Exit Sub
        End If

        ' The connection is opened before the transaction, because BeginTransaction requires an
        ' open connection.
        sqlconn.Open()
        Dim tx As SqlTransaction
        tx = sqlconn.BeginTransaction

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sqlcmd As SqlCommand
            sqlcmd = sqlconn.CreateCommand
            sqlcmd.Connection = sqlconn
            sqlcmd.CommandType = CommandType.StoredProcedure
            ' A command on a connection with a pending local transaction must be given that
            ' transaction, or ExecuteNonQuery throws.
            sqlcmd.Transaction = tx

            sqlcmd.CommandText = "[GL02E_EXEC]"
            ' 180 seconds replaces the 30-second default, giving the procedure room to finish.
            sqlcmd.CommandTimeout = 180

            ' The procedure receives only the year, the month and the user; the customer range is
            ' used afterwards by FillGrid to choose which rows to show.
            sqlcmd.Parameters.AddWithValue("@P_ACC_YEAR", ACC_YEAR)
            sqlcmd.Parameters.AddWithValue("@P_ACC_MONTH", ACC_MONTH)
            sqlcmd.Parameters.AddWithValue("@P_USER_ID", LoginUser)


            sqlcmd.ExecuteNonQuery()

            tx.Commit()

            isComplete = True

            MsgBox("ประมวลผลเสร็จสิ้น")
        Catch ex As Exception
            ' Undoes everything the procedure wrote, so a failed run leaves no partial changes for
            ' the period.
            tx.Rollback()
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
            Me.Cursor = Cursors.Default

        End Try

        ' FillGrid opens the connection itself, so it is called only after Finally has closed it;
        ' calling it inside Try would fail on Open.
        If isComplete Then
            Call FillGrid()
        End If
        ' Execute is disabled after both success and failure, and only Clear can enable it again.
        btnExecute.Enabled = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        journalTable.Clear()
        clearControl()
        ' Clear re-enables Execute only when the period passes the check, so a rejected period
        ' stays blocked.
        If Not checkMonthYear(ACC_MONTH, ACC_YEAR) Then
            btnExecute.Enabled = False
        Else
            btnExecute.Enabled = True

        End If
    End Sub
End Class
