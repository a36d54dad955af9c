' Maintains the GL_CHART account chart for the current ACC_YEAR. It loads that year's accounts
' into a grid and copies the focused row into edit boxes. From those boxes it adds, updates or
' deletes an account. All database work shares the one sqlconn, which each routine opens and
' closes in its own Finally, so routines must run one after another. After a successful write the
' grid is reloaded with FillGrid, and add and save then refocus the account through FindGridRow;
' add also creates a zeroed GL_CHART_DATA row, while delete renames that row rather than removing
' it.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base


Public Class GL07A

#Region "Function & Procedure"

    ''' <summary>
    ''' Returns the row handle of the first row, searching from handle 0, whose ColumnName cell
    ''' equals SearchText, and moves the grid focus there. When nothing matches, LocateByValue gives
    ''' GridControl.InvalidRowHandle and that handle is still assigned to the focus. If the lookup
    ''' throws, for example because the column name is unknown, the message is shown and 0 is
    ''' returned.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As GridControl, ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ColumnName As String, ByVal SearchText As String) As Integer

        Dim ColView As ColumnView
        ColView = GridCtr.MainView
        FindGridRow = 0
        Try

            Dim MySearchCol As GridColumn
            MySearchCol = ColView.Columns(ColumnName)


            FindGridRow = ColView.LocateByValue(0, MySearchCol, SearchText)
            GridViewCtr.FocusedRowHandle = FindGridRow
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Copies the focused grid row into the edit boxes; a DBNull cell becomes an empty string
    ''' through ToString. Enabling Save and Delete here means those buttons are only live once a row
    ''' has been loaded or the boxes have been cleared again.
    ''' </summary>
    Private Sub GetDataFromGrid()

        TbxCH_ACNO.Text = GridView1.GetFocusedRowCellValue("ACC_NO").ToString
        TbxCH_NA1.Text = GridView1.GetFocusedRowCellValue("ACC_NAME_THA").ToString
        TbxCH_NA2.Text = GridView1.GetFocusedRowCellValue("ACC_NAME_ENG").ToString
        TbxCH_TY.Text = GridView1.GetFocusedRowCellValue("ACC_TYPE").ToString
        TbxCH_BL.Text = GridView1.GetFocusedRowCellValue("ACC_BALANCE").ToString
        TbxCH_LV.Text = GridView1.GetFocusedRowCellValue("ACC_LEVEL").ToString
        TbxCH_SM.Text = GridView1.GetFocusedRowCellValue("ACC_SUMMARY").ToString
        TbxCH_DS1.Text = GridView1.GetFocusedRowCellValue("ACC_DESC1").ToString
        TbxCH_DS2.Text = GridView1.GetFocusedRowCellValue("ACC_DESC2").ToString

        BtnSave.Enabled = True
        BtnDel.Enabled = True

    End Sub

    Private Sub ClearTextbox()

        TbxCH_ACNO.Text = ""
        TbxCH_NA1.Text = ""
        TbxCH_NA2.Text = ""
        TbxCH_TY.Text = ""
        TbxCH_BL.Text = ""
        ' Resets the balance mask to the alternatives 0, 1 or 2, undoing any narrower mask set by
        ' TbxCH_TY_Leave for the previous account type.
        TbxCH_BL.Properties.Mask.EditMask = "0|1|2"
        TbxCH_LV.Text = ""
        TbxCH_SM.Text = ""
        TbxCH_DS1.Text = ""
        TbxCH_DS2.Text = ""
        ' Save and Delete stay disabled until GetDataFromGrid loads an existing account, so a
        ' typed new number can only be added.
        BtnSave.Enabled = False
        BtnDel.Enabled = False

    End Sub

    ''' <summary>
    ''' Reloads GL_CHART_Table with the chart rows of ACC_YEAR in ACC_NO order. It then fills
    ''' ACC_NAME with the Thai name, indented to show the account's level in the tree. It must run
    ''' while sqlconn is closed, because it opens the connection itself.
    ''' </summary>
    Private Sub FillGrid()

        Try
            sqlconn.Open()
            Dim MyCom As New SqlClient.SqlDataAdapter
            MyCom.SelectCommand = sqlconn.CreateCommand
            MyCom.SelectCommand.CommandText = " select C.ACC_YEAR, C.ACC_NO, C.ACC_NAME_THA, C.ACC_NAME_ENG, C.ACC_TYPE, C.ACC_BALANCE, C.ACC_LEVEL, C.ACC_SUMMARY, " & _
                                              " 	C.ACC_DESC1, C.ACC_DESC2, C.USER_ID, C.UPDATE_DATE " & _
                                              " from GL_CHART C " & _
                                              " where ACC_YEAR = @ACC_YEAR " & _
                                              " order by C.ACC_NO"
            MyCom.SelectCommand.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR.ToString)
            ' Clearing first makes the table hold only the latest result instead of appending to
            ' rows from an earlier load.
            GL_CHART_Table.Clear()
            MyCom.Fill(GL_CHART_Table)

            'Adding space to caption

            For Each row As DataRow In GL_CHART_Table.Rows
                Dim value As String = ""

                ' Level 1 or below adds no padding and each level above 1 adds six spaces. For
                ' example, ACC_LEVEL "3" makes the loop run for 2 and 3, giving twelve leading
                ' spaces before the Thai name.
                For i As Integer = 2 To Val(row.Item("ACC_LEVEL"))
                    value = value & "      "
                Next

                row.Item("ACC_NAME") = value & row.Item("ACC_NAME_THA")

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Checks the edit boxes in a fixed order and stops at the first failure, focusing the
    ''' offending box. The required fields are number, both names, type, balance and level; summary
    ''' and the two descriptions may be empty. It then enforces the pairing of type and balance. A
    ''' type of "0" needs a balance other than "0", and any other type needs a balance of exactly
    ''' "0". For example, type "1" with balance "2" is rejected at the second rule.
    ''' </summary>
    Private Function ValidationCheckOK() As Boolean

        If TbxCH_ACNO.Text = "" Then
            MsgBox("กรุณากรอก ACCOUNT NO ก่อน")
            TbxCH_ACNO.Focus()
            Return False
        End If

        If TbxCH_NA1.Text = "" Then
            MsgBox("กรุณากรอก ACCOUNT NAME (THAI) ก่อน")
            TbxCH_NA1.Focus()
            Return False
        End If

        If TbxCH_NA2.Text = "" Then
            MsgBox("กรุณากรอก ACCOUNT NAME (ENGLISH) ก่อน")
            TbxCH_NA2.Focus()
            Return False
        End If

        If TbxCH_TY.Text = "" Then
            MsgBox("กรุณากรอก ACCOUNT TYPE ก่อน")
            TbxCH_TY.Focus()
            Return False
        End If

        If TbxCH_BL.Text = "" Then
            MsgBox("กรุณากรอก ACCOUNT BALANCE ก่อน")
            TbxCH_BL.Focus()
            Return False
        End If

        If TbxCH_LV.Text = "" Then
            MsgBox("กรุณากรอก ACCOUNT LEVEL ก่อน")
            TbxCH_LV.Focus()
            Return False
        End If

        ' The two rules together mean that type "0" goes with balance 1 or 2, and any other type
        ' goes with balance 0. This matches the masks set in TbxCH_TY_Leave.
        If TbxCH_TY.Text = "0" And TbxCH_BL.Text = "0" Then
            MsgBox("ACCOUNT TYPE เป็น 0 ACCOUNT BALANCE ต้องเป็น 1 หรือ 2 เท่านั้น")
            TbxCH_BL.Focus()
            Return False
        End If

        If TbxCH_TY.Text <> "0" And TbxCH_BL.Text <> "0" Then
            MsgBox("ACCOUNT TYPE ที่ไม่เป็น 0 ACCOUNT BALANCE ต้องเป็น 0 เท่านั้น")
            TbxCH_BL.Focus()
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reports whether an account with the number in TbxCH_ACNO already exists for ACC_YEAR. A
    ''' database error shows its message and returns False, so the caller treats the number as free.
    ''' </summary>
    Private Function IsExit(ByVal Key As String) As Boolean

        Dim MyDataReader As SqlDataReader

        Try
            sqlconn.Open()

            Dim MyCom As SqlCommand = sqlconn.CreateCommand
            MyCom.CommandText = "select ACC_NO from GL_CHART where ACC_NO = @ACC_NO AND ACC_YEAR = @ACCYEAR"
            MyCom.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            MyCom.Parameters.AddWithValue("@ACCYEAR", ACC_YEAR.ToString)
            MyDataReader = MyCom.ExecuteReader

            ' One row is enough to prove existence. Finally closes the connection, and with it the
            ' reader, on every return path.
            If MyDataReader.Read() Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            sqlconn.Close()
        End Try

    End Function

#End Region

#Region "Form Event"
    Private Sub GL07A_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.NavGL07A.Enabled = True
    End Sub

    ''' <summary>
    ''' The connection string must be set before ClearTextbox and FillGrid, because FillGrid is the
    ''' first routine to open sqlconn.
    ''' </summary>
    Private Sub GL07A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Enable connection
        sqlconn.ConnectionString = GetSqlConnString()
        ClearTextbox()
        FillGrid()

    End Sub
#End Region

#Region "Gridview Event"

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Loads the row only when the grid itself has focus. Focus changes made in code, such as
        ' FindGridRow after a save, leave the edit boxes as the user typed them.
        If (GridControl1.IsFocused = True AndAlso GridView1.RowCount > 0) Then
            Call GetDataFromGrid()
        End If
    End Sub

    ''' <summary>
    ''' Entering the grid loads the focused row even if the focus did not move, which the
    ''' FocusedRowChanged handler alone would miss.
    ''' </summary>
    Private Sub GridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.GotFocus
        If GridView1.RowCount > 0 Then
            Call GetDataFromGrid()
        End If
    End Sub

#End Region

#Region "Textbox Event"


    ''' <summary>
    ''' Leaving the account number box looks the number up in the loaded grid. A match loads that
    ''' account's details. With no match, every other box is cleared and Save and Delete are
    ''' disabled, while the typed number is kept so a new account can be entered and added.
    ''' </summary>
    Private Sub TbxCH_ACNO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxCH_ACNO.Leave

        Dim FoundRow As Integer

        FoundRow = FindGridRow(GridControl1, GridView1, "ACC_NO", TbxCH_ACNO.Text)

        If FoundRow <> GridControl.InvalidRowHandle Then
            Call GetDataFromGrid()
        Else
            Dim value As String = TbxCH_ACNO.Text
            ClearTextbox()
            TbxCH_ACNO.Text = value
        End If

    End Sub

    ''' <summary>
    ''' Narrows the balance mask to suit the type just entered. Type "0" allows 1 or 2. Any other
    ''' type forces the balance to "0". An empty type restores all three choices.
    ''' </summary>
    Private Sub TbxCH_TY_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxCH_TY.Leave
        If TbxCH_TY.Text <> "" Then
            If TbxCH_TY.Text = "0" Then
                TbxCH_BL.Properties.Mask.EditMask = "1|2"
            Else
                TbxCH_BL.Properties.Mask.EditMask = "0"
                TbxCH_BL.Text = "0"

            End If
        Else
            TbxCH_BL.Properties.Mask.EditMask = "0|1|2"

        End If
    End Sub

#End Region

#Region "Button Event"

    ''' <summary>
    ''' Reloads the grid before clearing the boxes, so the screen returns to a fresh view of the
    ''' database with nothing selected for editing.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        FillGrid()

        ClearTextbox()

    End Sub

    ''' <summary>
    ''' Writes the edit boxes over the GL_CHART row that matches the account number and ACC_YEAR.
    ''' USER_ID is stamped with LoginUser and UPDATE_DATE with the server time. Empty summary and
    ''' description boxes are stored as NULL instead of empty strings.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Dim completed As Boolean = False

        If Not ValidationCheckOK() Then
            Exit Sub
        End If

        Try
            sqlconn.Open()

            Dim MyCom As SqlCommand = sqlconn.CreateCommand
            MyCom.CommandText = " update	GL_CHART " & _
                                " set 	ACC_NAME_THA = @ACC_NAME_THA, " & _
                                " 	ACC_NAME_ENG = @ACC_NAME_ENG, " & _
                                " 	ACC_TYPE = @ACC_TYPE, " & _
                                " 	ACC_BALANCE = @ACC_BALANCE, " & _
                                " 	ACC_LEVEL = @ACC_LEVEL, " & _
                                " 	ACC_SUMMARY = @ACC_SUMMARY, " & _
                                " 	ACC_DESC1 = @ACC_DESC1, " & _
                                " 	ACC_DESC2 = @ACC_DESC2, " & _
                                " 	USER_ID = @USER_ID, " & _
                                " 	UPDATE_DATE = getdate() " & _
                                " where	ACC_NO = @ACC_NO and ACC_YEAR = @ACC_YEAR "


            MyCom.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            MyCom.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)
            MyCom.Parameters.AddWithValue("@ACC_NAME_THA", TbxCH_NA1.Text)
            MyCom.Parameters.AddWithValue("@ACC_NAME_ENG", TbxCH_NA2.Text)
            MyCom.Parameters.AddWithValue("@ACC_TYPE", TbxCH_TY.Text)
            MyCom.Parameters.AddWithValue("@ACC_BALANCE", TbxCH_BL.Text)
            MyCom.Parameters.AddWithValue("@ACC_LEVEL", TbxCH_LV.Text)
            MyCom.Parameters.AddWithValue("@ACC_SUMMARY", IIf(TbxCH_SM.Text = "", DBNull.Value, TbxCH_SM.Text))
            MyCom.Parameters.AddWithValue("@ACC_DESC1", IIf(TbxCH_DS1.Text = "", DBNull.Value, TbxCH_DS1.Text))
            MyCom.Parameters.AddWithValue("@ACC_DESC2", IIf(TbxCH_DS2.Text = "", DBNull.Value, TbxCH_DS2.Text))
            MyCom.Parameters.AddWithValue("@USER_ID", LoginUser)
            MyCom.ExecuteNonQuery()
            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
            completed = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

        ' The reload and refocus run only after Finally has closed sqlconn, because FillGrid opens
        ' the connection itself.
        If completed = True Then

            FillGrid()
            FindGridRow(GridControl1, GridView1, "ACC_NO", TbxCH_ACNO.Text)
        End If

    End Sub

    ''' <summary>
    ''' Adds a new account after validation and a duplicate check for ACC_YEAR. The GL_CHART row and
    ''' its GL_CHART_DATA row are written in one transaction, so either both are stored or neither
    ''' is. If either insert throws, Commit is never reached, and closing the connection in Finally
    ''' rolls the open transaction back.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        Dim completed As Boolean = False

        If Not ValidationCheckOK() Then
            Exit Sub
        End If

        If IsExit(TbxCH_ACNO.Text) Then
            MsgBox("มี ACCOUNT NO นี้แล้ว")
            Exit Sub
        End If

        Try
            sqlconn.Open()

            Dim MyTrans As SqlTransaction
            Dim MyCom As SqlCommand
            MyTrans = sqlconn.BeginTransaction

            MyCom = sqlconn.CreateCommand
            MyCom.Connection = sqlconn
            MyCom.Transaction = MyTrans
            MyCom.CommandText = " insert into GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE,  " & _
                                " 	ACC_BALANCE, ACC_LEVEL, ACC_SUMMARY, ACC_DESC1, ACC_DESC2, USER_ID, UPDATE_DATE) " & _
                                " values (@ACC_YEAR, @ACC_NO, @ACC_NAME_THA, @ACC_NAME_ENG, @ACC_TYPE,  " & _
                                " 	@ACC_BALANCE, @ACC_LEVEL, @ACC_SUMMARY, @ACC_DESC1, @ACC_DESC2, @USER_ID, getdate()) "
            MyCom.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)
            MyCom.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            MyCom.Parameters.AddWithValue("@ACC_NAME_THA", TbxCH_NA1.Text)
            MyCom.Parameters.AddWithValue("@ACC_NAME_ENG", TbxCH_NA2.Text)
            MyCom.Parameters.AddWithValue("@ACC_TYPE", TbxCH_TY.Text)
            MyCom.Parameters.AddWithValue("@ACC_BALANCE", TbxCH_BL.Text)
            MyCom.Parameters.AddWithValue("@ACC_LEVEL", TbxCH_LV.Text)
            MyCom.Parameters.AddWithValue("@ACC_SUMMARY", IIf(TbxCH_SM.Text = "", DBNull.Value, TbxCH_SM.Text))
            MyCom.Parameters.AddWithValue("@ACC_DESC1", IIf(TbxCH_DS1.Text = "", DBNull.Value, TbxCH_DS1.Text))
            MyCom.Parameters.AddWithValue("@ACC_DESC2", IIf(TbxCH_DS2.Text = "", DBNull.Value, TbxCH_DS2.Text))
            MyCom.Parameters.AddWithValue("@USER_ID", LoginUser)
            MyCom.ExecuteNonQuery()

            Dim MyCom2 As SqlCommand

            MyCom2 = sqlconn.CreateCommand
            MyCom2.Connection = sqlconn
            MyCom2.Transaction = MyTrans
            ' The balance row starts with every amount column set to '0'. It is keyed by the
            ' configured branch code, the year and the new account number.
            MyCom2.CommandText = " insert into dbo.GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO, AC__, ACZZ, AC00, AC01 " & _
                                " 		, AC02, AC03, AC04, AC05, AC06, AC07, AC08, AC09, AC10, AC11, AC12, USER_ID, UPDATE_DATE) " & _
                                " values (@BRANCH_CODE, @ACC_YEAR, @ACC_NO, '0', '0', '0', '0', '0', '0', '0', '0', '0' " & _
                                " 	, '0', '0', '0', '0', '0', '0', @USER_ID, getdate()) "
            MyCom2.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE)
            MyCom2.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)
            MyCom2.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            MyCom2.Parameters.AddWithValue("@USER_ID", LoginUser)
            MyCom2.ExecuteNonQuery()

            MyTrans.Commit()
            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
            completed = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

            sqlconn.Close()

        End Try

        If completed = True Then

            FillGrid()
            FindGridRow(GridControl1, GridView1, "ACC_NO", TbxCH_ACNO.Text)

        End If


    End Sub

    ''' <summary>
    ''' Deletes an account only when no GL_JOURNAL_ITEM row for the branch refers to it. The account
    ''' number is used as the LIKE pattern as typed, so it matches exactly unless it contains
    ''' wildcard characters.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        Dim completed As Boolean = False

        If TbxCH_ACNO.Text = "" Then
            MsgBox("กรุณากรอก ACCOUNT NO ก่อน")
            TbxCH_ACNO.Focus()
            Exit Sub
        End If

        Try
            sqlconn.Open()

            Dim MyCom As SqlCommand = sqlconn.CreateCommand
            MyCom.CommandText = " select ACC_NO from GL_JOURNAL_ITEM  " & _
                                " where BRANCH_CODE = @BRANCH_CODE   " & _
                                " and ACC_NO like @ACC_NO "
            MyCom.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE)
            MyCom.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            Dim MyDataReader As SqlDataReader
            MyDataReader = MyCom.ExecuteReader()
            If MyDataReader.Read Then
                MsgBox("Account No. นี้ถูกนำไปใช้แล้ว ไม่สามารถลบได้")
                ' Exit Sub inside Try still runs Finally, so the connection is closed before the
                ' routine returns.
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub

        Finally
            sqlconn.Close()

        End Try

        '*********Function for delete *************

        Try
            sqlconn.Open()

            Dim MyTrans As SqlTransaction
            Dim MyCom As SqlCommand
            MyTrans = sqlconn.BeginTransaction

            MyCom = sqlconn.CreateCommand
            MyCom.Connection = sqlconn
            MyCom.Transaction = MyTrans
            MyCom.CommandText = "delete GL_CHART where ACC_NO = @ACC_NO and ACC_YEAR = @ACC_YEAR"
            MyCom.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)
            MyCom.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            MyCom.ExecuteNonQuery()


            Dim MyCom2 As SqlCommand

            MyCom2 = sqlconn.CreateCommand
            MyCom2.Connection = sqlconn
            MyCom2.Transaction = MyTrans
            ' The balance row is kept rather than deleted. The literal text -@1 is appended to its
            ' account number, so account 1100 becomes 1100-@1 and no longer matches the active
            ' account.
            MyCom2.CommandText = " update dbo.GL_CHART_DATA set ACC_NO = @ACC_NO + '-@1' " & _
                                " where ACC_NO = @ACC_NO and BRANCH_CODE = @BRANCH_CODE and ACC_YEAR = @ACC_YEAR "
            MyCom2.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE)
            MyCom2.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)
            MyCom2.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            MyCom2.ExecuteNonQuery()

            MyTrans.Commit()
            MsgBox("ลบข้อมูลเรียบร้อยแล้ว")
            completed = True

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

            sqlconn.Close()

        End Try

        ' Only the grid is reloaded after a delete. The boxes keep the removed account's values
        ' until another row is chosen or Clear is pressed.
        If completed = True Then

            FillGrid()

        End If

    End Sub


#End Region

End Class
