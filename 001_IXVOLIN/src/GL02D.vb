' Runs a month-end batch that calls the GL02D_EXEC stored procedure for a range of customer codes
' in the current accounting year and month, then shows the resulting GL_SALES_JOURNAL_HISTORY rows
' in journalTable. One form-level SqlConnection is shared by every method, and each method opens
' and closes it itself, so only one database operation may be active at a time. Load fills the
' range with the lowest and highest customer codes. The Leave handlers look up names for typed
' codes, and checkRequiredData relies on those names to accept the range. Execute is disabled when
' Configuration.checkMonthYear returns False and after every run, until Clear turns it back on.
Imports System.Data.SqlClient
Public Class GL02D
    ''' <summary>
    ''' Shared by every query on the form; each method opens it at its start and closes it in
    ''' Finally, because opening it while it is already open throws.
    ''' </summary>
    Dim sqlconn As New SqlConnection

    Private Sub GL02D_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Enable button in MainMenu 
        MainMenu.navGL02D.Enabled = True
    End Sub

    Private Sub GL02D_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SQL Connection 
        sqlconn.ConnectionString = Configuration.GetSqlConnString

        'check month year
        If Configuration.checkMonthYear(GlobalFunction.ACC_MONTH, GlobalFunction.ACC_YEAR) = False Then
            ' The form stays usable for viewing, but no batch can start while the month and year
            ' check fails.
            btnExecute.Enabled = False
        End If

        ' Load to fill Customer Code to textbox 
        loadCustomer()
    End Sub

    ''' <summary>
    ''' Defaults the range to cover every customer: the ASC query gives the smallest CUST_CODE for
    ''' From and the DESC query gives the largest for To, so codes C001 to C050 fill From = C001 and
    ''' To = C050. An empty CS_CUSTOMER leaves both sides blank, which checkRequiredData later
    ''' rejects.
    ''' </summary>
    Private Sub loadCustomer()
        Try
            sqlconn.Open()
            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandText = "SELECT TOP 1 CUST_CODE, CUST_NAME FROM CS_CUSTOMER ORDER BY CUST_CODE ASC"
            Dim reader As SqlDataReader = sqlCmd.ExecuteReader
            If reader.Read Then
                tbxCustCodeFrom.Text = reader.Item("CUST_CODE").ToString.Trim
                tbxCustNameFrom.Text = reader.Item("CUST_NAME").ToString.Trim
            Else
                tbxCustCodeFrom.Text = ""
                tbxCustNameFrom.Text = ""
            End If
            ' The first reader must be closed before the second ExecuteReader runs on the same
            ' connection, or the second call fails with an open-reader error.
            reader.Close()

            Dim sqlCmdTo As SqlCommand = sqlconn.CreateCommand
            sqlCmdTo.CommandText = "SELECT TOP 1 CUST_CODE, CUST_NAME FROM CS_CUSTOMER ORDER BY CUST_CODE DESC"
            Dim readerTo As SqlDataReader = sqlCmdTo.ExecuteReader
            If readerTo.Read Then
                tbxCustCodeTo.Text = readerTo.Item("CUST_CODE").ToString.Trim
                tbxCustNameTo.Text = readerTo.Item("CUST_NAME").ToString.Trim
            Else
                tbxCustCodeTo.Text = ""
                tbxCustNameTo.Text = ""
            End If
            readerTo.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Sub clearControl()
        tbxCustCodeFrom.Text = ""
        tbxCustNameFrom.Text = ""
        tbxCustCodeTo.Text = ""
        tbxCustNameTo.Text = ""
        tbxPattern.Text = ""
        ' Reset to 1, the lowest value checkRequiredData accepts, not 0.
        spinDigit.Value = 1
        tbxStartNo.Text = ""
        journalTable.Clear()
    End Sub

    ''' <summary>
    ''' Shows what the batch wrote for the current year and month. The range uses the same &gt;= and
    ''' &lt;= string comparison on CUST_CODE as the textboxes, so which codes fall inside follows
    ''' the column's sort order, not numeric order.
    ''' </summary>
    Private Sub FillGrid()
        Try
            sqlconn.Open()
            Dim adaSumm As New SqlDataAdapter
            adaSumm.SelectCommand = sqlconn.CreateCommand
            adaSumm.SelectCommand.CommandText = _
            "SELECT ACC_YEAR, ACC_MONTH, CUST_CODE, TRANS_NO, TOTAL_WT, TOTAL_AMT, TOTAL_VAT," & _
            " RUNNING_PATTERN, RUNNING_DIGIT, RUNNING_BEGIN  FROM GL_SALES_JOURNAL_HISTORY " & _
            " WHERE ACC_YEAR = @ACC_YEAR " & _
            " AND ACC_MONTH = @ACC_MONTH " & _
            " AND CUST_CODE >= @CUST_CODE_FROM " & _
            " AND CUST_CODE <= @CUST_CODE_TO " & _
            " ORDER BY CUST_CODE ASC "
            adaSumm.SelectCommand.Parameters.AddWithValue("@ACC_YEAR", GlobalFunction.ACC_YEAR)
            adaSumm.SelectCommand.Parameters.AddWithValue("@ACC_MONTH", GlobalFunction.ACC_MONTH)
            adaSumm.SelectCommand.Parameters.AddWithValue("@CUST_CODE_FROM", tbxCustCodeFrom.Text)
            adaSumm.SelectCommand.Parameters.AddWithValue("@CUST_CODE_TO", tbxCustCodeTo.Text)

            ' Fill adds rows to whatever the table already holds, so clearing first keeps a second
            ' run from showing rows twice.
            journalTable.Clear()
            adaSumm.Fill(journalTable)
            If journalTable.Rows.Count = 0 Then
                MsgBox("ไม่มีข้อมูลการขายตามเงื่อนไขที่ระบุ กรุณาตรวจสอบ")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the typed code to a name. A blank code is skipped without a lookup, so any name
    ''' already shown stays. An unknown code blanks the name and puts focus back on the code.
    ''' </summary>
    Private Sub tbxCustCodeFrom_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCustCodeFrom.Leave
        ' Check Customer Code if it's existed in the Customer File.
        If tbxCustCodeFrom.Text = "" Then
            Exit Sub
        End If
        Try
            sqlconn.Open()
            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandText = "select CUST_NAME from CS_CUSTOMER where CUST_CODE = @CUST_CODE"
            sqlCmd.Parameters.AddWithValue("@CUST_CODE", tbxCustCodeFrom.Text)
            Dim reader As SqlDataReader = sqlCmd.ExecuteReader()
            If reader.Read() Then
                ' Unlike loadCustomer, the name is not trimmed here.
                tbxCustNameFrom.Text = reader("CUST_NAME").ToString
            Else
                MsgBox("ไม่พบ CUSTOMER นี้ ในระบบ")
                tbxCustNameFrom.Text = ""
                tbxCustCodeFrom.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Sub tbxCustCodeTo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCustCodeTo.Leave
        ' Check Customer Code to if it's existed in the Customer File.
        If tbxCustCodeTo.Text = "" Then
            Exit Sub
        End If
        Try
            sqlconn.Open()
            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandText = "select CUST_NAME from CS_CUSTOMER where CUST_CODE = @CUST_CODE"
            sqlCmd.Parameters.AddWithValue("@CUST_CODE", tbxCustCodeTo.Text)
            Dim reader As SqlDataReader = sqlCmd.ExecuteReader()
            If reader.Read() Then
                tbxCustNameTo.Text = reader("CUST_NAME").ToString
            Else
                MsgBox("ไม่พบ CUSTOMER นี้ ในระบบ")
                tbxCustNameTo.Text = ""
                tbxCustCodeTo.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Names are checked instead of codes because a name is only filled after a code has been found
    ''' in CS_CUSTOMER. An unknown code therefore stops the run here. Checks go in screen order, and
    ''' only the first failure is reported and focused.
    ''' </summary>
    Private Function checkRequiredData() As Boolean
        If tbxCustNameFrom.Text = "" Then
            MessageBox.Show("ต้องกรอกข้อมูลรหัสลูกค้าเริ่มต้น.", _
                            "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxCustNameFrom.Focus()
            Return False
        End If

        If tbxCustNameTo.Text = "" Then
            MessageBox.Show("ต้องกรอกข้อมูลรหัสลูกค้าสิ้นสุด.", _
                            "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxCustNameTo.Focus()
            Return False
        End If

        If tbxPattern.Text = "" Then
            MessageBox.Show("ต้องกรอกรูปแบบการสร้างรหัส.", _
                            "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxPattern.Focus()
            Return False
        End If

        ' The spin control may allow 0. This check keeps at least one digit for the running
        ' number.
        If spinDigit.Value <= 0 Then
            MessageBox.Show("ต้องกรอกจำนวนหลักที่จะใช้สร้างรหัส มากกว่าหรือเท่ากับ 1.", _
                            "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            spinDigit.Focus()
            Return False
        End If

        If tbxStartNo.Text = "" Then
            MessageBox.Show("ต้องกรอกหมายเลขเริ่มต้นที่จะเริ่มสร้างรหัส", _
                            "ข้อมูลที่ต้องการถูกเว้นว่าง", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tbxStartNo.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim sqlTran As SqlTransaction
        Dim completed As Boolean = False

        ' Checked again on click because the month and year may have changed since the form
        ' loaded.
        If Not Configuration.checkMonthYear(GlobalFunction.ACC_MONTH, GlobalFunction.ACC_YEAR) Then
            btnExecute.Enabled = False
            Exit Sub
        End If

        If Not checkRequiredData() Then
            Exit Sub
        End If

        sqlconn.Open()
        ' The procedure runs in this transaction, so a failure rolls back all of its changes for
        ' the range together.
        sqlTran = sqlconn.BeginTransaction()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand

            sqlCmd.Connection = sqlconn
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.Transaction = sqlTran
            sqlCmd.CommandText = "[GL02D_EXEC]"
            ' 180 seconds instead of the default 30, to give a large customer range time to
            ' finish.
            sqlCmd.CommandTimeout = 180

            sqlCmd.Parameters.AddWithValue("@P_BRANCH_CODE", Configuration.CF_ACC_BRANCH_CODE.ToString)
            sqlCmd.Parameters.AddWithValue("@P_ACC_YEAR", GlobalFunction.ACC_YEAR)
            sqlCmd.Parameters.AddWithValue("@P_ACC_MONTH", GlobalFunction.ACC_MONTH)
            sqlCmd.Parameters.AddWithValue("@P_CUST_CODE_FROM", tbxCustCodeFrom.Text)
            sqlCmd.Parameters.AddWithValue("@P_CUST_CODE_TO", tbxCustCodeTo.Text)
            sqlCmd.Parameters.AddWithValue("@P_RUNNING_PATTERN", tbxPattern.Text)
            ' Passed as the control's text, not its Value, so the procedure gets a string such as
            ' "4".
            sqlCmd.Parameters.AddWithValue("@P_RUNNING_DIGIT", spinDigit.Text)
            sqlCmd.Parameters.AddWithValue("@P_RUNNING_BEGIN", tbxStartNo.Text)
            sqlCmd.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)

            sqlCmd.ExecuteNonQuery()
            sqlTran.Commit()

            completed = True
            MsgBox("ประมวลผลเสร็จสิ้น")
        Catch ex As Exception
            ' Undoes any partial work from the procedure before the error message is shown.
            sqlTran.Rollback()
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
            Me.Cursor = Cursors.Default
        End Try
        If completed Then
            ' Runs only after Finally has closed the connection, because FillGrid opens the same
            ' connection itself and a failed run has nothing new to show.
            FillGrid()
        End If

        ' Disabled after every attempt, successful or not, so the batch cannot be run twice by
        ' accident. Clear is the only way to enable it again.
        btnExecute.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets the inputs and grid. Execute is enabled again only if the month and year check still
    ''' passes.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        journalTable.Clear()
        clearControl()

        If Not Configuration.checkMonthYear(GlobalFunction.ACC_MONTH, GlobalFunction.ACC_YEAR) Then
            btnExecute.Enabled = False
        Else
            btnExecute.Enabled = True
        End If
    End Sub

End Class
