' Edits the journal book types stored in GL_JOURNAL_TYPE. The whole table is loaded into
' DataTable1 for GridView1, and focusing a grid row or leaving the book number box copies that
' row's values into the textboxes. Save writes the edited fields back to the row with the same
' BOOK_NO and then reloads the grid. Every database method opens and closes the shared sqlconn
' itself, so these methods must not run while another one holds it open.
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls

Public Class GL09B

    ''' <summary>
    ''' LocateByValue searches from row handle 0 for the first row whose column equals SearchText.
    ''' It returns that row's handle, or GridControl.InvalidRowHandle when no row matches, and that
    ''' handle becomes the focused row. If any step throws, the message is shown and 0, the starting
    ''' value, is returned.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ColumnName As String, ByVal SearchText As String) As Integer
        Dim View As DevExpress.XtraGrid.Views.Base.ColumnView = CType(GridCtr.MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
        Dim RowIndex As Integer = 0
        Try
            Dim column As DevExpress.XtraGrid.Columns.GridColumn
            column = View.Columns(ColumnName)
            RowIndex = View.LocateByValue(0, column, SearchText)
            GridViewCtr.FocusedRowHandle = RowIndex
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return RowIndex
    End Function

    ''' <summary>
    ''' All textboxes and labels are cleared first, so the boxes this method does not fill
    ''' (PRN_FLAG, COL and AC) end up blank. Callers check RowCount &gt; 0 so that a focused row
    ''' exists before the seven columns are read.
    ''' </summary>
    Private Sub GetDataFromGrid()

        ClearTextbox()
        clearLabel()
        TbxBK_NO.Text = GridView1.GetFocusedRowCellValue("BOOK_NO").ToString
        TbxBK_NAME1.Text = GridView1.GetFocusedRowCellValue("BOOK_NAME_THA").ToString
        TbxBK_NAME2.Text = GridView1.GetFocusedRowCellValue("BOOK_NAME_ENG").ToString
        TbxBK_ABBR.Text = GridView1.GetFocusedRowCellValue("BOOK_ABBR").ToString
        TbxDISPLAY1.Text = GridView1.GetFocusedRowCellValue("DISPLAY1").ToString
        TbxDISPLAY2.Text = GridView1.GetFocusedRowCellValue("DISPLAY2").ToString
        TbxDISPLAY3.Text = GridView1.GetFocusedRowCellValue("DISPLAY3").ToString

    End Sub

    Private Sub ClearTextbox()
        TbxBK_NO.Text = ""
        TbxBK_NAME1.Text = ""
        TbxBK_NAME2.Text = ""
        TbxBK_ABBR.Text = ""
        TbxPRN_FLAG.Text = ""
        TbxDISPLAY1.Text = ""
        TbxDISPLAY2.Text = ""
        TbxDISPLAY3.Text = ""
        TbxCOL1.Text = ""
        TbxAC1.Text = ""
        TbxCOL2.Text = ""
        TbxAC2.Text = ""
        TbxCOL3.Text = ""
        TbxAC3.Text = ""
        TbxCOL4.Text = ""
        TbxAC4.Text = ""
        TbxCOL5.Text = ""
        TbxAC5.Text = ""
        TbxCOL6.Text = ""
        TbxAC6.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing DataTable1 before Fill stops a reload from adding the rows a second time. The
    ''' Finally block closes sqlconn on both success and failure, so later calls can open it again.
    ''' </summary>
    Private Sub FillGrid()
        Try
            sqlconn.Open()
            Dim da As New SqlDataAdapter
            da.SelectCommand = sqlconn.CreateCommand()
            da.SelectCommand.CommandText = " SELECT * FROM GL_JOURNAL_TYPE ORDER BY BOOK_NO"
            DataTable1.Clear()
            da.Fill(DataTable1)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when GL_JOURNAL_TYPE has a row for the number currently in TbxBK_NO, and False
    ''' when it has none or the query fails. The connection is closed in Finally even after a
    ''' Return.
    ''' </summary>
    Private Function IsExit(ByVal Key As String) As Boolean
        Try
            sqlconn.Open()
            Dim cmd As SqlCommand = sqlconn.CreateCommand
            cmd.CommandText = "select BOOK_NO from GL_JOURNAL_TYPE where BOOK_NO = @BOOK_NO"
            cmd.Parameters.AddWithValue("@BOOK_NO", TbxBK_NO.Text)
            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.Read Then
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

    ''' <summary>
    ''' Re-enables the main menu entry for this form once the form closes.
    ''' </summary>
    Private Sub GL09B_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MainMenu.NavGL09B.Enabled = (True)
    End Sub

    ''' <summary>
    ''' The connection string must be set before FillGrid, because FillGrid opens sqlconn.
    ''' </summary>
    Private Sub GL09B_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()
        FillGrid()
        lblAC1.Text = ""
        lblAC1.Visible = False
        lblAC2.Text = ""
        lblAC2.Visible = False
        lblAC3.Text = ""
        lblAC3.Visible = False
        lblAC4.Text = ""
        lblAC4.Visible = False
        lblAC5.Text = ""
        lblAC5.Visible = False
        lblAC6.Text = ""
        lblAC6.Visible = False
    End Sub

    ''' <summary>
    ''' Loads fields only while the grid itself has focus. Focus changes made from code, such as
    ''' FindGridRow called from the book number box, therefore do not overwrite the textboxes here.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged

        If GridControl1.IsFocused Then
            If (GridView1.RowCount > 0) Then
                GetDataFromGrid()
            End If
        End If

    End Sub

    Private Sub GridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.GotFocus
        If GridView1.RowCount > 0 Then
            GetDataFromGrid()
        End If
    End Sub

    ''' <summary>
    ''' A matched number fills the form from that grid row. An unmatched number, for example one not
    ''' in the table, blanks every field and label but puts the typed number back so it can still be
    ''' edited.
    ''' </summary>
    Private Sub TbxBK_NO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbxBK_NO.Leave
        Dim RowIndex As Integer = FindGridRow(GridControl1, GridView1, "BOOK_NO", TbxBK_NO.Text)
        If RowIndex <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then

            GetDataFromGrid()
        Else
            Dim pBook_No As String = TbxBK_NO.Text
            clearLabel()
            ClearTextbox()
            TbxBK_NO.Text = pBook_No
        End If

    End Sub

    Private Sub clearLabel()
        lblAC1.Text = ""
        lblAC1.Visible = False
        lblAC2.Text = ""
        lblAC2.Visible = False
        lblAC3.Text = ""
        lblAC3.Visible = False
        lblAC4.Text = ""
        lblAC4.Visible = False
        lblAC5.Text = ""
        lblAC5.Visible = False
        lblAC6.Text = ""
        lblAC6.Visible = False
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        FillGrid()
        ClearTextbox()
        clearLabel()
    End Sub

    ''' <summary>
    ''' Only updates an existing row and never inserts one. When zero rows are affected, a message
    ''' naming the book number is shown. The status flag delays the reload until Finally has closed
    ''' sqlconn, because FillGrid opens the same connection.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim status As Boolean = False
        Try
            sqlconn.Open()
            Dim cmd As SqlCommand = sqlconn.CreateCommand
            cmd.CommandText = " update	GL_JOURNAL_TYPE " & _
                            " set 	BOOK_NAME_THA = @BOOK_NAME_THA, " & _
                            " 	BOOK_NAME_ENG = @BOOK_NAME_ENG, " & _
                            " 	BOOK_ABBR = @BOOK_ABBR, " & _
                            " 	DISPLAY1 = @DISPLAY1, " & _
                            " 	DISPLAY2 = @DISPLAY2, " & _
                            " 	DISPLAY3 = @DISPLAY3, " & _
                            " 	USER_ID = @USER_ID, " & _
                            " 	UPDATE_DATE = getdate() " & _
                            " where	BOOK_NO = @BOOK_NO "

            cmd.Parameters.AddWithValue("@BOOK_NO", TbxBK_NO.Text)
            cmd.Parameters.AddWithValue("@BOOK_NAME_THA", TbxBK_NAME1.Text)
            cmd.Parameters.AddWithValue("@BOOK_NAME_ENG", TbxBK_NAME2.Text)
            cmd.Parameters.AddWithValue("@BOOK_ABBR", TbxBK_ABBR.Text)
            cmd.Parameters.AddWithValue("@DISPLAY1", TbxDISPLAY1.Text)
            cmd.Parameters.AddWithValue("@DISPLAY2", TbxDISPLAY2.Text)
            cmd.Parameters.AddWithValue("@DISPLAY3", TbxDISPLAY3.Text)
            ' LoginUser is stored as the editor, and UPDATE_DATE is set by the server's getdate().
            cmd.Parameters.AddWithValue("@USER_ID", LoginUser)

            If cmd.ExecuteNonQuery() > 0 Then
                MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
                status = True
            Else
                MsgBox("ไม่พบสมุดเลขที่ " & TbxBK_NO.Text & " ในระบบ")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
        If status Then
            FillGrid()
            clearLabel()
        End If
    End Sub

    ''' <summary>
    ''' The year label text is converted to Integer before the Try block, so a non-numeric label
    ''' throws to the caller. The method returns True only if GL_CHART has this account for that
    ''' year. On a query error the message is shown and the function returns its default value,
    ''' False.
    ''' </summary>
    Private Function checkAccNo(ByVal accNoStr As String) As Boolean
        Dim year As Integer = AcMonthYear1.LblYear.Text
        Try
            sqlconn.Open()
            Dim cmd As SqlCommand = sqlconn.CreateCommand
            cmd.CommandText = "select ACC_NO from GL_CHART where ACC_NO = @ACC_NO and ACC_YEAR = @ACC_YEAR"
            cmd.Parameters.AddWithValue("@ACC_NO", accNoStr)
            cmd.Parameters.AddWithValue("@ACC_YEAR", year)
            Dim reader As SqlDataReader = cmd.ExecuteReader
            If reader.Read Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Function

End Class
