' Maintains, for each accounting year, which receivable account each customer code maps to in
' GL_SALES_JOURNAL_MAPPING. Loading or refreshing calls fillGrid. It reads accounts 13001 to 13999
' from GL_CHART into the grid's lookup list, and reads the year's mapping rows, joined to customer
' names, into the GL_SALES_JOURNAL_MAPPING table the grid shows. A code typed in tbxCustCode is
' looked up when focus leaves the box, and btnAddNew appends it as an in-memory row only if a name
' was found. btnSAVE then writes each row that has a customer code back to the database, using
' checkExist to choose between INSERT and UPDATE.
Imports System.Data.SqlClient

Public Class GL10
    ''' <summary>
    ''' Shared by every handler. Each handler opens it inside Try and closes it in Finally, so it
    ''' stays closed between events.
    ''' </summary>
    Dim sqlconn As New SqlConnection

    Private Sub GL10_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '-- Enable button on MainMenu
        My.Forms.MainMenu.navGL10.Enabled = True
    End Sub

    Private Sub GL10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The connection string must be set before fillGrid opens the connection; Refresh relies
        ' on it having been set here.
        sqlconn.ConnectionString = GetSqlConnString()

        ' Every query and save uses the year box, so it starts from ACC_YEAR. The customer boxes
        ' start blank, so Add is refused until a successful lookup fills the name.
        tbxYear.Text = ACC_YEAR.ToString
        tbxCustName.Text = ""
        tbxCustCode.Text = ""

        fillGrid()

    End Sub

    Private Sub fillGrid()
        Try
            sqlconn.Open()
            '-- Connect to Database via SqlCommand

            '------------------------------------------
            '-- GL_CHART assign sql command and data adapter
            Dim sqlCommand_GL_Chart As SqlCommand = sqlconn.CreateCommand
            ' Only accounts between the string bounds '13001' and '13999' for the chosen year feed
            ' the lookup list.
            sqlCommand_GL_Chart.CommandText = "SELECT ACC_NO, ACC_NAME_ENG " & _
                                               "FROM GL_CHART " & _
                                               " WHERE ACC_YEAR = @P_YEAR " & _
                                               " AND ACC_NO >= '13001' " & _
                                               " AND ACC_NO <= '13999' " & _
                                               " ORDER BY ACC_NO ASC"

            Dim sqlda_GL_Chart As New SqlDataAdapter
            sqlda_GL_Chart.SelectCommand = sqlCommand_GL_Chart
            sqlda_GL_Chart.SelectCommand.Parameters.AddWithValue("@P_YEAR", tbxYear.Text.Trim)
            ' Clearing before Fill stops rows from an earlier load or another year from piling up,
            ' because Fill adds to whatever the table already holds.
            GL_CHART.Clear()

            '------------------------------------------
            '-- Fill data to DataTable
            sqlda_GL_Chart.Fill(GL_CHART)

            '-- Set Datasource for grid's lookup control.
            RepositoryItemLookUpEdit1.DataSource = GL_CHART
            ' Assumes the lookup already defines at least two columns, showing the number in
            ' column 0 and the English name in column 1. Display and value are both ACC_NO, so the
            ' grid cell stores and shows the account number itself.
            RepositoryItemLookUpEdit1.Columns(0).FieldName = "ACC_NO"
            RepositoryItemLookUpEdit1.Columns(1).FieldName = "ACC_NAME_ENG"
            RepositoryItemLookUpEdit1.DisplayMember = "ACC_NO"
            RepositoryItemLookUpEdit1.ValueMember = "ACC_NO"


            '------------------------------------------
            '-- GL_SALES_JOURNAL_MAPPING assign sql command and data adapter
            Dim sqlCommand As SqlCommand = sqlconn.CreateCommand

            ' The LEFT JOIN keeps mapping rows whose customer is missing from CS_CUSTOMER, leaving
            ' CUST_NAME null for them. CUST_NAME is only for display and Save never writes it
            ' back.
            sqlCommand.CommandText = "SELECT SJM.CUST_CODE, SJM.ITEM_NO, SJM.CONSIGN_OWNSTOCK, SJM.MAT_ABV, SJM.ACC_RECEIVABLE_NO, SJM.ACC_REVENUE_NO, SJM.REMARK, C.CUST_NAME  " & _
                                      "FROM GL_SALES_JOURNAL_MAPPING SJM LEFT JOIN CS_CUSTOMER C ON SJM.CUST_CODE = C.CUST_CODE " & _
                                      " WHERE SJM.ACC_YEAR = @P_ACC_YEAR " & _
                                      " ORDER BY SJM.CUST_CODE ASC"

            Dim sqlda As New SqlDataAdapter
            sqlda.SelectCommand = sqlCommand
            sqlda.SelectCommand.Parameters.AddWithValue("@P_ACC_YEAR", tbxYear.Text.Trim)
            GL_SALES_JOURNAL_MAPPING.Clear()

            '------------------------------------------
            '-- Fill data to DataTable
            sqlda.Fill(GL_SALES_JOURNAL_MAPPING)

            '-- Format label message for user.
            lblCustNo.Text = "จำนวนรายการทั้งหมด " & GL_SALES_JOURNAL_MAPPING.Rows.Count & " รายการ"

        Catch ex As Exception
            ' A failure in either query is shown as its raw message. The tables keep whatever was
            ' filled before the error, and the warning check below still runs.
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

        ' Runs after the connection is closed. The warning appears only when the year has no chart
        ' accounts, and the mapping line is added only in that case. For example, with both tables
        ' empty the user sees two bulleted lines, while an empty mapping alone shows no warning.
        If GL_CHART.Rows.Count = 0 Then
            Dim msg As String = "ไม่พบข้อมูลหมายเลขบัญชีสำหรับปี " & tbxYear.Text.Trim & " (GL_CHART on " & tbxYear.Text.Trim & " was not found)"

            If GL_SALES_JOURNAL_MAPPING.Rows.Count = 0 Then
                msg = "- " & msg
                msg = msg & vbNewLine
                msg = msg & "- ไม่พบรายการเชื่อมโยงรหัสลูกค้าเข้ากับหมายเลขบัญชี สำหรับปี " & tbxYear.Text.Trim
            End If

            MessageBox.Show(msg, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


    Private Sub btnSAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSAVE.Click

        '-- insert record in case record of customer code and year is not found.
        '-- update record in case record of customer code and year is found

        Dim success As Boolean = False

        Try
            sqlconn.Open()

            ' Every row is written back whether it changed or not, so UPDATE_DATE and USER_ID are
            ' refreshed on all existing rows. Rows with a blank customer code are skipped.
            For i As Integer = 0 To GL_SALES_JOURNAL_MAPPING.Rows.Count - 1
                If GL_SALES_JOURNAL_MAPPING.Rows(i).Item("CUST_CODE").ToString.Trim <> "" Then
                    ' checkExist runs on this already open connection and closes its reader before
                    ' returning. The next command needs that if the connection allows only one
                    ' open reader at a time.
                    If checkExist(sqlconn, GL_SALES_JOURNAL_MAPPING.Rows(i).Item("CUST_CODE").ToString.Trim, tbxYear.Text.Trim) = False Then
                        '-- create insert command 
                        Dim sqlInsert As SqlCommand = sqlconn.CreateCommand

                        ' New rows always get ITEM_NO '1', 'CON', 'OT' and a null ACC_REVENUE_NO,
                        ' whatever the grid row holds. Only the receivable account, remark and
                        ' customer code come from the row.
                        sqlInsert.CommandText = "INSERT INTO GL_SALES_JOURNAL_MAPPING(CUST_CODE, ACC_YEAR, ITEM_NO, CONSIGN_OWNSTOCK, MAT_ABV, ACC_RECEIVABLE_NO, ACC_REVENUE_NO, REMARK, USER_ID, UPDATE_DATE) " & _
                                                " VALUES(@P_CUST_CODE, @P_ACC_YEAR, '1', 'CON', 'OT', @P_ACC_NO, NULL, @P_REMARK, @P_USER_ID, GETDATE())"
                        sqlInsert.Parameters.AddWithValue("@P_ACC_YEAR", tbxYear.Text.Trim)
                        ' Blank text is stored as NULL rather than as an empty string. IIf
                        ' evaluates both branches, which does no harm here because both are plain
                        ' values.
                        sqlInsert.Parameters.AddWithValue("@P_ACC_NO", IIf(GL_SALES_JOURNAL_MAPPING.Rows(i).Item("ACC_RECEIVABLE_NO").ToString.Trim = "", DBNull.Value, GL_SALES_JOURNAL_MAPPING.Rows(i).Item("ACC_RECEIVABLE_NO").ToString.Trim))
                        sqlInsert.Parameters.AddWithValue("@P_REMARK", IIf(GL_SALES_JOURNAL_MAPPING.Rows(i).Item("REMARK").ToString.Trim = "", DBNull.Value, GL_SALES_JOURNAL_MAPPING.Rows(i).Item("REMARK").ToString.Trim))
                        sqlInsert.Parameters.AddWithValue("@P_USER_ID", IIf(LoginUser = "", DBNull.Value, LoginUser))
                        sqlInsert.Parameters.AddWithValue("@P_CUST_CODE", IIf(GL_SALES_JOURNAL_MAPPING.Rows(i).Item("CUST_CODE").ToString.Trim = "", DBNull.Value, GL_SALES_JOURNAL_MAPPING.Rows(i).Item("CUST_CODE").ToString.Trim))
                        sqlInsert.ExecuteNonQuery()

                    Else
                        '-- create update command
                        Dim sqlUpdate As SqlCommand = sqlconn.CreateCommand
                        ' The update changes only the receivable account, the remark and the user
                        ' and date columns. ITEM_NO, CONSIGN_OWNSTOCK, MAT_ABV and ACC_REVENUE_NO
                        ' keep their stored values.
                        sqlUpdate.CommandText = "UPDATE GL_SALES_JOURNAL_MAPPING SET ACC_RECEIVABLE_NO = @P_ACC_NO " & _
                                                 " , REMARK = @P_REMARK " & _
                                                 " , USER_ID = @P_USER_ID " & _
                                                 " , UPDATE_DATE = GETDATE() " & _
                                                 " WHERE CUST_CODE = @P_CUST_CODE AND ACC_YEAR = @P_ACC_YEAR "

                        If GL_SALES_JOURNAL_MAPPING.Rows(i).Item("ACC_RECEIVABLE_NO").ToString.Trim = "" Then
                            sqlUpdate.Parameters.AddWithValue("@P_ACC_NO", DBNull.Value)
                        Else
                            sqlUpdate.Parameters.AddWithValue("@P_ACC_NO", GL_SALES_JOURNAL_MAPPING.Rows(i).Item("ACC_RECEIVABLE_NO").ToString.Trim)
                        End If
                        sqlUpdate.Parameters.AddWithValue("@P_REMARK", IIf(GL_SALES_JOURNAL_MAPPING.Rows(i).Item("REMARK").ToString.Trim = "", DBNull.Value, GL_SALES_JOURNAL_MAPPING.Rows(i).Item("REMARK").ToString.Trim))
                        sqlUpdate.Parameters.AddWithValue("@P_USER_ID", IIf(LoginUser = "", DBNull.Value, LoginUser))
                        sqlUpdate.Parameters.AddWithValue("@P_CUST_CODE", IIf(GL_SALES_JOURNAL_MAPPING.Rows(i).Item("CUST_CODE").ToString.Trim = "", DBNull.Value, GL_SALES_JOURNAL_MAPPING.Rows(i).Item("CUST_CODE").ToString.Trim))
                        sqlUpdate.Parameters.AddWithValue("@P_ACC_YEAR", IIf(tbxYear.Text.Trim = "", DBNull.Value, tbxYear.Text.Trim))

                        '-- Execute for update SQL command
                        sqlUpdate.ExecuteNonQuery()

                    End If

                End If
            Next

            ' Reached only when every row was written. If a command throws partway, rows written
            ' before it stay in the database and no confirmation is shown.
            success = True
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

        If success = True Then
            MessageBox.Show("บันทึกข้อมูลเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Expects sqlconnect to be open already. Returns True when at least one row exists for the
    ''' code and year. For example, a count of 2 still gives True, and an empty result gives False.
    ''' </summary>
    Private Function checkExist(ByVal sqlconnect As SqlConnection, ByVal custCode As String, ByVal YEAR As String) As Boolean
        Dim exist As Boolean = False

        Dim sqlcomm As SqlCommand = sqlconnect.CreateCommand
        sqlcomm.CommandText = "SELECT COUNT(*) FROM GL_SALES_JOURNAL_MAPPING " & _
                              "WHERE CUST_CODE = @P_CUST_CODE " & _
                              "AND ACC_YEAR = @P_ACC_YEAR "
        sqlcomm.Parameters.AddWithValue("@P_CUST_CODE", custCode)
        sqlcomm.Parameters.AddWithValue("@P_ACC_YEAR", YEAR)
        Dim objDR As SqlDataReader = sqlcomm.ExecuteReader
        If objDR.Read = True Then
            ' COUNT(*) without GROUP BY returns one row, so the decision rests on converting its
            ' text back to an integer.
            If CInt(objDR.Item(0).ToString) = 0 Then
                exist = False
            Else
                exist = True
            End If
        Else
            exist = False
        End If
        objDR.Close()

        Return exist
    End Function

    ''' <summary>
    ''' Fills tbxCustName from CS_CUSTOMER when focus leaves the code box. btnAddNew checks that
    ''' name, so a failed or blank lookup blocks adding.
    ''' </summary>
    Private Sub tbxCustCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCustCode.Leave
        If tbxCustCode.Text.Trim = "" Then
            tbxCustName.Text = ""
        Else
            '-- Search Customer Name
            Try
                sqlconn.Open()

                Dim objDR As SqlDataReader
                Dim sqlComm_SearchCustName As SqlCommand = sqlconn.CreateCommand
                ' Execute via SqlDataReader
                sqlComm_SearchCustName.CommandText = "SELECT CUST_NAME " & _
                                    "FROM CS_CUSTOMER " & _
                                    "WHERE CUST_CODE = @P_CUST_CODE"
                sqlComm_SearchCustName.Parameters.AddWithValue("@P_CUST_CODE", tbxCustCode.Text.Trim)
                objDR = sqlComm_SearchCustName.ExecuteReader

                If objDR.Read = True Then
                    tbxCustName.Text = objDR.Item("CUST_NAME").ToString

                Else
                    '-- Customer Name was not found in database
                    tbxCustName.Text = ""
                    ' The name is cleared before the error is shown, so a stale name from an
                    ' earlier code cannot let Add go through.
                    MessageBox.Show("ไม่พบรหัสลูกค้าดังกล่าว", "ไม่พบข้อมูล", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

                objDR.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sqlconn.Close()
            End Try

        End If
    End Sub

    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        '-- add new customer code control
        '-- therefore, new customer code will be add into DataTable "GL_SALES_JOURNAL_MAPPING" in order to insert into DB when saving

        '-- send msg when text box of customer name is blank or find duplicated row in GL_SALES_JOURNAL_MAPPING
        If tbxCustName.Text.Trim = "" Then
            ' A blank name means the last lookup failed or never ran, so the user is sent back to
            ' the code box before any row is added.
            MessageBox.Show("กรุณากรอกรหัสลูกค้าก่อน", "ผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbxCustCode.Focus()
            Exit Sub
        End If

            '-- add a new row into DataTable
            Dim checkingString As String = "CUST_CODE = '" & tbxCustCode.Text.Trim.Replace("'", "''") & "' AND CUST_NAME = '" & tbxCustName.Text.Trim.Replace("'", "''") & "'"

            Dim foundRows() As DataRow
            ' The filter matches on both code and name, with single quotes doubled for
            ' DataTable.Select syntax; for example, code AB'1 becomes 'AB''1'. The empty sort
            ' string does not matter, because only the count of matches is used.
            foundRows = GL_SALES_JOURNAL_MAPPING.Select(checkingString, "")

            If foundRows.Length = 0 Then
                ' These defaults match the values Save's INSERT writes. The row exists only in
                ' memory until Save, where checkExist finds no database row for it and it is
                ' inserted.
                Dim newRow As DataRow = GL_SALES_JOURNAL_MAPPING.NewRow

                newRow.Item("CUST_CODE") = tbxCustCode.Text.Trim
                newRow.Item("ITEM_NO") = "1"
                newRow.Item("CONSIGN_OWNSTOCK") = "CON"
                newRow.Item("MAT_ABV") = "OT"
                ' Empty strings set here become NULL on save, because Save turns blank text into
                ' DBNull.
                newRow.Item("ACC_RECEIVABLE_NO") = ""
                newRow.Item("ACC_REVENUE_NO") = ""
                newRow.Item("REMARK") = ""
                newRow.Item("CUST_NAME") = tbxCustName.Text

                '-- add row into table
                GL_SALES_JOURNAL_MAPPING.Rows.Add(newRow)

                '-- reset tbxCustCode and tbxCustName
                tbxCustCode.Text = ""
                tbxCustName.Text = ""

                ' The row is appended to the table, so the user is told to look at the bottom of
                ' the grid.
                MessageBox.Show("เพิ่มรายการเรียบร้อยโดยรายการที่เพิ่มใหม่จะอยู่แถวด้านล่างสุด", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("มีรหัสลูกค้านี้อยู่แล้วในรายการ", "ข้อมูลซ้ำ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
    End Sub


    ''' <summary>
    ''' Discards unsaved grid edits and added rows, because the year is reset to ACC_YEAR and
    ''' fillGrid clears and reloads both tables.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        tbxYear.Text = ACC_YEAR.ToString
        tbxCustName.Text = ""
        tbxCustCode.Text = ""

        fillGrid()
    End Sub
End Class
