' Maintains a per-year mapping between GL account numbers and vendor codes, stored in
' PS_PURCHASE_MAPPING and edited in a grid over DataTable1. Loading, and leaving the year box,
' first fill the account and vendor pick lists, then reload the rows for the year in TbxYEAR.
' While a cell is edited, ACC_NO and VCODE values are checked against GL_CHART and PS_VENDER,
' which also fill ACC_NAME and VNAME. Save replaces the whole year in one transaction. Every step
' shares the single sqlconn, opening and closing it itself, so each one expects it closed on
' entry.
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Public Class GL08

#Region "Methods"

	''' <summary>
	''' Searches the grid's main view from row 0 for the first row whose ColumnName cell equals
	''' SearchText, focuses that handle and returns it. If an exception occurs, it shows the message
	''' and returns 0.
	''' </summary>
	Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ColumnName As String, ByVal SearchText As String) As Integer
		Dim gridView As DevExpress.XtraGrid.Views.Base.ColumnView = GridCtr.MainView

		FindGridRow = 0
		Try
			Dim col As DevExpress.XtraGrid.Columns.GridColumn = gridView.Columns(ColumnName)
			FindGridRow = gridView.LocateByValue(0, col, SearchText)
			GridViewCtr.FocusedRowHandle = FindGridRow
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Function

	''' <summary>
	''' Fill opens and closes sqlconn itself when it is closed, so no explicit Open is needed. The
	''' trimmed year text, for example "2024", selects the rows.
	''' </summary>
	Private Sub LoadTable()

		Try
			Dim ObjDataAdapter As New SqlDataAdapter
			ObjDataAdapter.SelectCommand = sqlconn.CreateCommand
			ObjDataAdapter.SelectCommand.CommandText = _
			" select [YEAR], ACC_NO, ACC_NAME, VCODE, VNAME " & _
			" from PS_PURCHASE_MAPPING " & _
			" where [YEAR] = @YEAR "
			ObjDataAdapter.SelectCommand.Parameters.AddWithValue("@YEAR", TbxYEAR.Text.Trim)
			' Clearing first stops rows from the previous year piling up, because Fill appends to
			' the table.
			DataTable1.Clear()
			ObjDataAdapter.Fill(DataTable1)
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Sub

	''' <summary>
	''' Builds the item lists of the two cell editors. The account list depends on the year, so it
	''' is rebuilt whenever the year changes. The vendor list only holds rows whose CANCEL_FLAG is
	''' null.
	''' </summary>
	Private Sub setLookup()
		Try
			sqlconn.Open()
			Dim ObjSQLCommand As SqlCommand
			ObjSQLCommand = sqlconn.CreateCommand
			ObjSQLCommand.CommandText = _
			" select ACC_YEAR, ACC_NO, ACC_NAME_THA " & _
			" from GL_CHART " & _
			" where ACC_YEAR = @YEAR "
			ObjSQLCommand.Parameters.AddWithValue("@YEAR", TbxYEAR.Text.Trim)
			Dim ObjSQLReader As SqlDataReader = ObjSQLCommand.ExecuteReader()
			ResACC_NO.Items.Clear()
			' The leading empty item lets the user blank a cell, which ValidatingEditor accepts as
			' valid and uses to clear the name.
			ResACC_NO.Items.Add("")
			Do While ObjSQLReader.Read()
				ResACC_NO.Items.Add(ObjSQLReader("ACC_NO").ToString)
			Loop
		Catch ex As Exception
			MsgBox(ex.Message)
		Finally
			sqlconn.Close()
		End Try
		' This second block runs even if the account query failed, because each block has its own
		' Try with a Close in Finally.
		Try
			sqlconn.Open()
			Dim ObjSQLCommand As SqlCommand
			ObjSQLCommand = sqlconn.CreateCommand
			ObjSQLCommand.CommandText = _
			" select VCODE, VNAME" & _
			" from PS_VENDER" & _
			" where CANCEL_FLAG is null "
			Dim ObjSQLReader As SqlDataReader = ObjSQLCommand.ExecuteReader()
			ResVCODE.Items.Clear()
			ResVCODE.Items.Add("")
			Do While ObjSQLReader.Read()
				ResVCODE.Items.Add(ObjSQLReader("VCODE").ToString)
			Loop
		Catch ex As Exception
			MsgBox(ex.Message)
		Finally
			sqlconn.Close()
		End Try
	End Sub

#End Region

	Private Sub GL08_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		' Re-enables the main menu entry for this form once the form closes.
		My.Forms.MainMenu.NavGL08.Enabled = True

	End Sub

	Private Sub GL08_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' The connection string must be set before setLookup and LoadTable run their queries.
		sqlconn.ConnectionString = Configuration.GetSqlConnString()

		TbxYEAR.Text = Date.Now.Year.ToString
		setLookup()
		LoadTable()

	End Sub

	Private Sub GridView1_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView1.ValidatingEditor

		Dim dr As DataRow = Nothing
		' The DataRow comes from the view: its row handles are not indexes into DataTable1.Rows,
		' which also keeps removed rows until SAVE.
		If GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
			dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
		Else
			dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
		End If

		' Each branch either accepts an empty value, or looks up the typed code and copies its
		' name into the focused row.
		If GridView1.FocusedColumn Is GridView1.Columns("ACC_NO") Then
			If (e.Value).ToString = "" Then
				e.Valid = True
				dr.Item("ACC_NAME") = DBNull.Value
			Else
				Try
					sqlconn.Open()
					Dim ObjSQLCommand As SqlCommand
					ObjSQLCommand = sqlconn.CreateCommand
					ObjSQLCommand.CommandText = _
					" select ACC_YEAR, ACC_NO, ACC_NAME_THA " & _
					" from GL_CHART " & _
					" where ACC_YEAR = @YEAR and ACC_NO = @ACC_NO "
					ObjSQLCommand.Parameters.AddWithValue("@YEAR", TbxYEAR.Text.Trim)
					ObjSQLCommand.Parameters.AddWithValue("@ACC_NO", (e.Value).ToString)
					Dim ObjSQLReader As SqlDataReader = ObjSQLCommand.ExecuteReader()
					If ObjSQLReader.Read() Then
						' Replaces the typed value with the trimmed code stored in the database.
						e.Value = ObjSQLReader("ACC_NO").ToString.Trim
						dr.Item("ACC_NAME") = ObjSQLReader("ACC_NAME_THA").ToString
						e.Valid = True
					Else
						' An unknown code keeps the editor invalid and clears the stale name.
						e.ErrorText = "ไม่มี รหัสบัญชี นี้"
						dr.Item("ACC_NAME") = DBNull.Value
						e.Valid = False
					End If
				Catch ex As Exception
					MsgBox(ex.Message)
				Finally
					sqlconn.Close()
				End Try
			End If

		ElseIf GridView1.FocusedColumn Is GridView1.Columns("VCODE") Then

			If (e.Value).ToString = "" Then
				e.Valid = True
				dr.Item("VNAME") = DBNull.Value
			Else
				Try
					sqlconn.Open()
					Dim ObjSQLCommand As SqlCommand
					ObjSQLCommand = sqlconn.CreateCommand
					ObjSQLCommand.CommandText = _
					" select VCODE, VNAME" & _
					" from PS_VENDER" & _
					" where CANCEL_FLAG is null and VCODE = @VCODE "
					ObjSQLCommand.Parameters.AddWithValue("@VCODE", (e.Value).ToString)
					Dim ObjSQLReader As SqlDataReader = ObjSQLCommand.ExecuteReader()
					If ObjSQLReader.Read() Then
						e.Value = ObjSQLReader("VCODE").ToString.Trim
						dr.Item("VNAME") = ObjSQLReader("VNAME").ToString
						e.Valid = True
					Else
						e.ErrorText = "ไม่มี รหัสผู้ขาย นี้"
						dr.Item("VNAME") = DBNull.Value
						e.Valid = False
					End If
				Catch ex As Exception
					MsgBox(ex.Message)
				Finally
					sqlconn.Close()
				End Try
			End If

		End If

	End Sub

	Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

		' Reloading from the database discards unsaved grid edits.
		LoadTable()

	End Sub

	Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

		If TbxYEAR.Text = "" Then
			MsgBox("กรุณากรอก ปี ก่อนสั่งบันทึก")
			TbxYEAR.Focus()
			Return
		End If

		Try
			sqlconn.Open()
			Dim _transaction As SqlTransaction
			_transaction = sqlconn.BeginTransaction()
			'Start Delete
			Dim cmd As SqlCommand
			cmd = sqlconn.CreateCommand()
			cmd.Connection = sqlconn
			cmd.Transaction = _transaction
			' Deleting every row for the year and then inserting the grid's rows makes the save a
			' full replacement, not a merge.
			cmd.CommandText = "delete PS_PURCHASE_MAPPING where [YEAR] = @YEAR"
			cmd.Parameters.AddWithValue("@YEAR", TbxYEAR.Text.Trim)
			cmd.ExecuteNonQuery()

			Dim cmd1 As SqlCommand
			cmd1 = sqlconn.CreateCommand
			cmd1.Connection = sqlconn
			cmd1.Transaction = _transaction
			cmd1.CommandText = _
			" insert into PS_PURCHASE_MAPPING ([YEAR], ACC_NO, ACC_NAME, VCODE, VNAME) " & _
			" values (@YEAR, @ACC_NO, @ACC_NAME, @VCODE, @VNAME) "

			cmd1.Parameters.AddWithValue("@YEAR", TbxYEAR.Text.Trim)
			' The typed parameters are created once, and only their values change for each row.
			cmd1.Parameters.Add("@ACC_NO", VarChar, 255)
			cmd1.Parameters.Add("@ACC_NAME", VarChar, 255)
			cmd1.Parameters.Add("@VCODE", VarChar, 255)
			cmd1.Parameters.Add("@VNAME", VarChar, 255)

			Dim drow As DataRow
			For Each drow In DataTable1.Rows
				' Deleted rows are skipped, because reading a field of a deleted DataRow throws.
				If Not drow.RowState = DataRowState.Deleted Then
					cmd1.Parameters("@ACC_NO").Value = drow("ACC_NO")
					cmd1.Parameters("@ACC_NAME").Value = drow("ACC_NAME")
					cmd1.Parameters("@VCODE").Value = drow("VCODE")
					cmd1.Parameters("@VNAME").Value = drow("VNAME")
					cmd1.ExecuteNonQuery()
				End If
			Next

			_transaction.Commit()

			MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
			' AcceptChanges runs only after the commit succeeds. It drops the deleted rows and
			' marks the rest unchanged.
			DataTable1.AcceptChanges()
		Catch ex As Exception
			MsgBox(ex.Message)
		Finally
			sqlconn.Close()
		End Try

	End Sub

	Private Sub TbxYEAR_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxYEAR.Leave

		' A non-empty year reloads both the lookups and the rows, while an empty year only empties
		' the table.
		If TbxYEAR.Text.Trim <> "" Then
			setLookup()
			LoadTable()
		Else
			DataTable1.Clear()
		End If

	End Sub
End Class
