''' <summary>
''' Runs the GL02EV_EXEC stored procedure for the current accounting year and month, fills
''' DataTable1 with the results for display in BandedGridView1, and writes each row back through
''' GL02EV_SAVE. All database work shares one connection, which each operation opens and closes in
''' its own Finally block. checkMonthYear gates the Execute button on load, on Execute and on Clear.
''' The grid handlers make the AMOUNT column read-only whenever the focused row's ACC_NO is 41460,
''' 41470 or 41480. Closing the form re-enables its main menu entry.
''' </summary>
Public Class GL02EV
    ''' <summary>
    ''' Shared by every database call here. Its connection string is set only in Load, so no query
    ''' can run before the form has loaded.
    ''' </summary>
    Dim sqlconn As New SqlClient.SqlConnection

    Private Sub GL02EV_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL02EV.Enabled = True

    End Sub

    Private Sub GL02EV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        sqlconn.ConnectionString = GetSqlConnString()
        ' A failed period check disables Execute. Only Clear can enable it again.
        If Not checkMonthYear(ACC_MONTH, ACC_YEAR) Then
            btnExecute.Enabled = False
        End If
    End Sub

    Private Sub clearControl()
        DataSet1.Clear()
    End Sub

    ''' <summary>
    ''' Fills DataTable1 from GL02EV_EXEC, passing the year and month. Errors appear in a message
    ''' box and are not raised to the caller.
    ''' </summary>
    Private Sub LoadData()
        Try
            sqlconn.Open()
            Dim adapter As New SqlClient.SqlDataAdapter()
            adapter.SelectCommand = sqlconn.CreateCommand
            adapter.SelectCommand.CommandType = CommandType.StoredProcedure
            adapter.SelectCommand.CommandText = "[GL02EV_EXEC] "
            adapter.SelectCommand.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)
            adapter.SelectCommand.Parameters.AddWithValue("@ACC_MONTH", ACC_MONTH)
            ' Fill appends rows, so the table is cleared first to replace the previous result
            ' instead of adding to it.
            DataTable1.Clear()
            adapter.Fill(DataTable1)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Sub SaveData()
        Try
            sqlconn.Open()
            Dim sql As SqlClient.SqlCommand
            sql = sqlconn.CreateCommand
            sql.Connection = sqlconn
            sql.CommandType = CommandType.StoredProcedure
            sql.CommandText = "[GL02EV_SAVE]"
            sql.Parameters.AddWithValue("@P_BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
            sql.Parameters.AddWithValue("@P_BOOK_YEAR", ACC_YEAR)
            sql.Parameters.AddWithValue("@P_BOOK_MONTH", ACC_MONTH)
            ' ACC_NO and AMOUNT are added once without values and set again for each row, so one
            ' command object serves the whole loop.
            sql.Parameters.Add("@P_ACC_NO", SqlDbType.VarChar)
            sql.Parameters.Add("@P_AMOUNT", SqlDbType.VarChar)
            sql.Parameters.AddWithValue("@P_USER_ID", LoginUser)

            Dim row As DataRow
            ' Runs one stored procedure call per row, whether or not the row was edited. If a call
            ' fails, the loop stops there, while rows saved earlier stay written, and the error
            ' message appears instead of the confirmation.
            For Each row In DataTable1.Rows
                sql.Parameters("@P_ACC_NO").Value = row("ACC_NO")
                sql.Parameters("@P_AMOUNT").Value = row("AMOUNT")
                sql.ExecuteNonQuery()
            Next

            ' The confirmation appears only after every row has been sent without an exception.
            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim DN_CN_Flg As Boolean = False

        ' The period is checked again at click time, because the form may stay open after the
        ' period has changed.
        If Not checkMonthYear(ACC_MONTH, ACC_YEAR) Then
            btnExecute.Enabled = False
            Exit Sub
        End If

        Try
            sqlconn.Open()
            Dim adapter As New SqlClient.SqlDataAdapter()
            adapter.SelectCommand = sqlconn.CreateCommand
            adapter.SelectCommand.CommandType = CommandType.StoredProcedure
            adapter.SelectCommand.CommandText = "[GL02EV_EXEC]"
            adapter.SelectCommand.Parameters.AddWithValue("@P_ACC_YEAR", ACC_YEAR)
            adapter.SelectCommand.Parameters.AddWithValue("@P_ACC_MONTH", ACC_MONTH)
            adapter.SelectCommand.Parameters.AddWithValue("@P_USER_ID", LoginUser)

            DataTable1.Clear()
            adapter.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

        ' After a fill, sets the AMOUNT column's lock from the focused row's ACC_NO, using the
        ' same three account numbers as the click and focus handlers.
        If DataTable1.Rows.Count > 0 Then

            Dim Key As Integer
            For Key = 0 To DataTable1.Rows.Count - 1

                If (BandedGridView1.GetFocusedRowCellValue("ACC_NO").ToString = "41460" _
                    Or BandedGridView1.GetFocusedRowCellValue("ACC_NO").ToString = "41470" _
                    Or BandedGridView1.GetFocusedRowCellValue("ACC_NO").ToString = "41480") _
                    Then
                    BandedGridView1.Columns("AMOUNT").OptionsColumn.ReadOnly = True
                Else
                    BandedGridView1.Columns("AMOUNT").OptionsColumn.ReadOnly = False
                End If

            Next

        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clear is the only path that can enable Execute again, and only if the period check now
        ' passes.
        clearControl()
        If Not checkMonthYear(ACC_MONTH, ACC_YEAR) Then
            btnExecute.Enabled = False
        Else
            btnExecute.Enabled = True
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SaveData()
    End Sub

    Private Sub BandedGridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BandedGridView1.Click
        ' ReadOnly applies to the whole column, not to one cell, so it has to be set again each
        ' time the user clicks or moves focus. That keeps it matching the current row.
        If BandedGridView1.FocusedRowHandle <> -999999 Then
            Dim row As DataRow = Nothing
            ' One special handle reads its row directly through the grid. Every other handle is
            ' mapped to its DataTable1 row through the data-source index.
            If BandedGridView1.FocusedRowHandle = -999998 Then
                row = BandedGridView1.GetDataRow(BandedGridView1.FocusedRowHandle)
            Else
                row = DataTable1.Rows(BandedGridView1.GetDataSourceRowIndex(BandedGridView1.FocusedRowHandle))
            End If

            ' Reading a field of a deleted DataRow throws, so deleted rows leave the column state
            ' unchanged.
            If Not row Is Nothing AndAlso row.RowState <> DataRowState.Deleted Then

                If (row("ACC_NO").ToString = "41460" Or row("ACC_NO").ToString = "41470" Or row("ACC_NO").ToString = "41480") Then
                    BandedGridView1.Columns("AMOUNT").OptionsColumn.ReadOnly = True
                Else
                    BandedGridView1.Columns("AMOUNT").OptionsColumn.ReadOnly = False
                End If

            End If
        End If

    End Sub

    Private Sub BandedGridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles BandedGridView1.FocusedRowChanged
        ' Applies the same lock rule as the click handler whenever keyboard or code moves focus to
        ' another row.
        If e.FocusedRowHandle <> -999999 Then
            Dim row As DataRow = Nothing
            If BandedGridView1.FocusedRowHandle = -999998 Then
                row = BandedGridView1.GetDataRow(BandedGridView1.FocusedRowHandle)
            Else
                row = DataTable1.Rows(BandedGridView1.GetDataSourceRowIndex(BandedGridView1.FocusedRowHandle))
            End If

            ' Deleted rows are skipped here for the same reason as in the click handler.
            If Not row Is Nothing AndAlso row.RowState <> DataRowState.Deleted Then
                If (row("ACC_NO").ToString = "41460" Or row("ACC_NO").ToString = "41470" Or row("ACC_NO").ToString = "41480") Then
                    BandedGridView1.Columns("AMOUNT").OptionsColumn.ReadOnly = True
                Else
                    BandedGridView1.Columns("AMOUNT").OptionsColumn.ReadOnly = False
                End If
            End If
        End If
    End Sub


End Class
