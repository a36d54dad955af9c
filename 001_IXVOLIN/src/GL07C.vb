''' <summary>
''' Lets the user browse chart-of-accounts rows with their year and branch data, and edit only the
''' AC00 value of one account. On load, DataTable1 is filled from GL_CHART joined to GL_CHART_DATA,
''' filtered by ACC_YEAR and CF_ACC_BRANCH_CODE. Focusing a grid row or typing an account number
''' copies that row into the text boxes. Saving writes AC00 back for the same account, year and
''' branch, then reloads the grid and refocuses the saved account. Each database method opens and
''' closes the shared sqlconn itself, so the connection string must be set at load before any query
''' runs.
''' </summary>
Public Class GL07C

#Region "Function"
    ''' <summary>
    ''' Searches the named column from row 0 for a value equal to SearchText, then focuses that
    ''' handle and returns it. If the lookup throws, the error is shown and the returned handle
    ''' stays 0.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ColumnName As String, ByVal SearchText As String) As Integer
        Dim CV As DevExpress.XtraGrid.Views.Base.ColumnView = CType(GridCtr.MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
        Dim GridColumn As DevExpress.XtraGrid.Columns.GridColumn
        Dim RowHandle As Integer = 0

        Try
            GridColumn = CV.Columns(ColumnName)
            RowHandle = CV.LocateByValue(0, GridColumn, SearchText)
            GridViewCtr.FocusedRowHandle = RowHandle
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try

        Return RowHandle
    End Function

    Private Sub GetDataFromGrid()

        ' ToString on each cell assumes the focused row has a value in all eight columns. These
        ' names must match the columns selected in FillGrid.
        TbxCH_ACNO.Text = GridView1.GetFocusedRowCellValue("ACC_NO").ToString
        TbxCH_NA1.Text = GridView1.GetFocusedRowCellValue("ACC_NAME_THA").ToString
        TbxCH_NA2.Text = GridView1.GetFocusedRowCellValue("ACC_NAME_ENG").ToString
        TbxCH_TY.Text = GridView1.GetFocusedRowCellValue("ACC_TYPE").ToString
        TbxCH_BL.Text = GridView1.GetFocusedRowCellValue("ACC_BALANCE").ToString
        TbxCH_LV.Text = GridView1.GetFocusedRowCellValue("ACC_LEVEL").ToString
        TbxCH_SM.Text = GridView1.GetFocusedRowCellValue("ACC_SUMMARY").ToString
        TbxCH_AC00.Text = GridView1.GetFocusedRowCellValue("AC00").ToString

    End Sub

    Private Sub ClearTextbox()
        TbxCH_ACNO.Text = ""
        TbxCH_NA1.Text = ""
        TbxCH_NA2.Text = ""
        TbxCH_TY.Text = ""
        TbxCH_BL.Text = ""
        TbxCH_LV.Text = ""
        TbxCH_SM.Text = ""
        TbxCH_AC00.Text = ""

    End Sub

    Private Sub FillGrid()

        Try
            sqlconn.Open()
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = sqlconn.CreateCommand()
            da.SelectCommand.CommandText = " SELECT GL_CHART.ACC_NO, " & _
                                            "        GL_CHART.ACC_NAME_THA, " & _
                                            "        GL_CHART.ACC_NAME_ENG, " & _
                                            "        GL_CHART.ACC_LEVEL, " & _
                                            "        GL_CHART.ACC_BALANCE, " & _
                                            "        GL_CHART.ACC_TYPE, " & _
                                            "        GL_CHART.ACC_SUMMARY , " & _
                                            "        GL_CHART_DATA.AC00 " & _
                                            " FROM GL_CHART INNER JOIN GL_CHART_DATA ON GL_CHART.ACC_NO = GL_CHART_DATA.ACC_NO " & _
                                            " WHERE GL_CHART_DATA.ACC_YEAR = @ACC_YEAR AND " & _
                                            "GL_CHART_DATA.BRANCH_CODE = @BRANCH_CODE"
            da.SelectCommand.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR.ToString)
            da.SelectCommand.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
            ' Clearing first makes a reload replace the rows instead of appending a second copy of
            ' them.
            DataTable1.Clear()
            da.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Function ValidationCheckOK() As Boolean

        ' Only AC00 is checked because it is the only value the save takes from the form. An empty
        ' box shows a message and moves focus there.
        If TbxCH_AC00.Text = "" Then
            MsgBox("กรุณากรอกยอดยกมาต้นปีก่อน")
            TbxCH_AC00.Focus()
            Return False
        End If

        Return True

    End Function

    Private Function IsExit(ByVal Key As String) As Boolean

        Try
            sqlconn.Open()
            Dim sqlcmd As SqlClient.SqlCommand = sqlconn.CreateCommand
            sqlcmd.CommandText = "select ACC_NO from GL_CHART where ACC_NO = @ACC_NO"
            sqlcmd.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            Dim dr As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
            If dr.Read Then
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

    Private Sub GL07C_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string must be assigned before FillGrid opens sqlconn.
        sqlconn.ConnectionString = GetSqlConnString()
        FillGrid()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged

        ' Rows are copied only when the grid control itself has focus. This stops the programmatic
        ' refocusing done by FindGridRow, after a save or on leaving the account box, from
        ' overwriting the text boxes.
        If GridControl1.IsFocused = True Then
            If GridView1.RowCount > 0 Then
                GetDataFromGrid()
            End If
        End If

    End Sub

    Private Sub GridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.GotFocus

        If GridView1.RowCount > 0 Then
            GetDataFromGrid()
        End If

    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

        FillGrid()
        ClearTextbox()

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Dim CompletedSaving As Boolean = False

        If ValidationCheckOK() = False Then Exit Sub

        Try
            sqlconn.Open()
            Dim sqlcom As SqlClient.SqlCommand = sqlconn.CreateCommand
            ' The WHERE clause uses the same year and branch as FillGrid, so only the row shown in
            ' the grid is changed.
            sqlcom.CommandText = " update	GL_CHART_DATA  " & _
                                 " set AC00 = @ACC_00,  " & _
                                 "     USER_ID = @USER_ID,  " & _
                                 "     UPDATE_DATE = getdate()  " & _
                                 " where	ACC_NO = @ACC_NO " & _
                                 " and ACC_YEAR = @ACC_YEAR and BRANCH_CODE = @BRANCH_CODE "
            sqlcom.Parameters.AddWithValue("@ACC_00", TbxCH_AC00.Text)
            sqlcom.Parameters.AddWithValue("@ACC_NO", TbxCH_ACNO.Text)
            sqlcom.Parameters.AddWithValue("@USER_ID", LoginUser)
            sqlcom.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR.ToString)
            sqlcom.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
            ' Zero rows affected means there is no GL_CHART_DATA row for that account, year and
            ' branch. Exit Sub still runs the Finally block, and CompletedSaving stays False, so
            ' the grid is not reloaded.
            If sqlcom.ExecuteNonQuery() = 0 Then
                MsgBox("ไม่พบข้อมูลของเลขที่บัญชีนี้ สำหรับปีและสาขาปัจจุบัน")
                Exit Sub
            End If
            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
            CompletedSaving = True
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

        If CompletedSaving = True Then
            ' FillGrid runs only after the Finally block has closed sqlconn, because it opens the
            ' connection itself. The refocus then puts the saved account back under the cursor.
            FillGrid()
            FindGridRow(Me.GridControl1, Me.GridView1, "ACC_NO", TbxCH_ACNO.Text)
        End If

    End Sub

    Private Sub TbxCH_ACNO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxCH_ACNO.Leave
        Dim Result As Integer = FindGridRow(Me.GridControl1, Me.GridView1, "ACC_NO", TbxCH_ACNO.Text)
        ' A handle counts as found only when it matches neither sentinel; the boxes are then
        ' filled from that grid row. Otherwise the other boxes are emptied but the typed number is
        ' kept, so typing an unknown number leaves only that number on screen.
        If Result <> -999999 AndAlso Result <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
            GetDataFromGrid()
        Else
            Dim ACNO As String = TbxCH_ACNO.Text
            ClearTextbox()
            TbxCH_ACNO.Text = ACNO
        End If
    End Sub

    Private Sub GL07C_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing re-enables the menu entry that opens this form.
        MainMenu.NavGL07C.Enabled = True
    End Sub
End Class
