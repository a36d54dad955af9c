' Runs the GL02A entry form: fifteen rows of account, TbxSec, TbxDRCR, TbxWeight and TbxAmount
' boxes, plus save, delete, search and report printing for one journal transaction. Leaving a
' row's boxes runs SecBoxCheck, SumDRCR or SumWeight. Save first checks the whole form with
' ValidatedSave. It then writes the header and each filled row inside one SqlTransaction on the
' shared sqlconn. After a commit it resets the form, calls GetLastTransNo and loads the Crystal
' report through showReport. Every handler opens sqlconn itself and closes it in a Finally block,
' and SqlConnection.Open fails if the connection is already open.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class GL02A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The TbxSec6 to TbxSec15 leave handlers each pass their own row's LueACNo lookup and TbxSec
    ''' box to SecBoxCheck, so the pairing is by row number.
    ''' </summary>
    Private Sub TbxSec6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec6.Leave
        SecBoxCheck(Me.LueACNo6, Me.TbxSec6)
    End Sub

    Private Sub TbxSec7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec7.Leave
        SecBoxCheck(Me.LueACNo7, Me.TbxSec7)
    End Sub

    Private Sub TbxSec8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec8.Leave
        SecBoxCheck(Me.LueACNo8, Me.TbxSec8)
    End Sub

    Private Sub TbxSec9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec9.Leave
        SecBoxCheck(Me.LueACNo9, Me.TbxSec9)
    End Sub

    Private Sub TbxSec10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec10.Leave
        SecBoxCheck(Me.LueACNo10, Me.TbxSec10)
    End Sub

    Private Sub TbxSec11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec11.Leave
        SecBoxCheck(Me.LueACNo11, Me.TbxSec11)
    End Sub

    Private Sub TbxSec12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec12.Leave
        SecBoxCheck(Me.LueACNo12, Me.TbxSec12)
    End Sub

    Private Sub TbxSec13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec13.Leave
        SecBoxCheck(Me.LueACNo13, Me.TbxSec13)
    End Sub

    Private Sub TbxSec14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec14.Leave
        SecBoxCheck(Me.LueACNo14, Me.TbxSec14)
    End Sub

    Private Sub TbxSec15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxSec15.Leave
        SecBoxCheck(Me.LueACNo15, Me.TbxSec15)
    End Sub

    ''' <summary>
    ''' One handler serves all fifteen TbxDRCR boxes, so leaving any of them reruns SumDRCR over the
    ''' totals instead of updating only the changed row.
    ''' </summary>
    Private Sub TbxDRCR1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxDRCR1.Leave, TbxDRCR10.Leave, TbxDRCR11.Leave, TbxDRCR12.Leave, TbxDRCR13.Leave, TbxDRCR14.Leave, TbxDRCR15.Leave, TbxDRCR2.Leave, TbxDRCR3.Leave, TbxDRCR4.Leave, TbxDRCR5.Leave, TbxDRCR6.Leave, TbxDRCR7.Leave, TbxDRCR8.Leave, TbxDRCR9.Leave
        SumDRCR()
    End Sub

    ''' <summary>
    ''' All fifteen TbxWeight boxes share this handler, so SumWeight runs whenever focus leaves any
    ''' weight box.
    ''' </summary>
    Private Sub TbxWeight1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxWeight1.Leave, TbxWeight10.Leave, TbxWeight11.Leave, TbxWeight12.Leave, TbxWeight13.Leave, TbxWeight14.Leave, TbxWeight15.Leave, TbxWeight2.Leave, TbxWeight3.Leave, TbxWeight4.Leave, TbxWeight5.Leave, TbxWeight6.Leave, TbxWeight7.Leave, TbxWeight8.Leave, TbxWeight9.Leave
        SumWeight()
    End Sub

    ''' <summary>
    ''' The amount boxes also call SumDRCR, the same routine as the TbxDRCR boxes, so a change in
    ''' either kind of box refreshes the same totals.
    ''' </summary>
    Private Sub TbxAmount1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxAmount1.Leave, TbxAmount10.Leave, TbxAmount11.Leave, TbxAmount12.Leave, TbxAmount13.Leave, TbxAmount14.Leave, TbxAmount15.Leave, TbxAmount2.Leave, TbxAmount3.Leave, TbxAmount4.Leave, TbxAmount5.Leave, TbxAmount6.Leave, TbxAmount7.Leave, TbxAmount8.Leave, TbxAmount9.Leave
        SumDRCR()
    End Sub

    ''' <summary>
    ''' Nothing touches the database unless ValidatedSave returns True. When it does, the header and
    ''' every filled row share one transaction: they are committed together, or rolled back together
    ''' on an exception.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If ValidatedSave() = True Then
            ' sqlconn is shared by the form's handlers. It is opened here and closed in the
            ' Finally block below.
            sqlconn.Open()
            Dim trans As SqlTransaction = sqlconn.BeginTransaction()

            Try
                ' The header is written before any row, within the same transaction.
                SaveHeader(sqlconn, trans)
                Dim RowsEffected As Integer = 0
                ' A row is saved only when its account lookup has text, and blank rows are
                ' skipped, so rows 1 and 3 can be saved while row 2 is empty. The row number goes
                ' to SaveRow as a string, together with the row's five controls.
                If Me.LueACNo1.Text <> "" Then
                    If ValidateRow(1) = True Then
                        SaveRow(sqlconn, trans, "1", Me.LueACNo1, Me.TbxSec1, Me.TbxDRCR1, Me.TbxWeight1, Me.TbxAmount1)
                    Else
                        ' Exit Sub inside the Try still runs the Finally block, which closes
                        ' sqlconn. It skips the commit, the success message and the reset below,
                        ' and the rows after this one are not checked.
                        Exit Sub
                    End If
                End If
                If Me.LueACNo2.Text <> "" Then
                    If ValidateRow(2) = True Then
                        SaveRow(sqlconn, trans, "2", Me.LueACNo2, Me.TbxSec2, Me.TbxDRCR2, Me.TbxWeight2, Me.TbxAmount2)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo3.Text <> "" Then
                    If ValidateRow(3) = True Then
                        SaveRow(sqlconn, trans, "3", Me.LueACNo3, Me.TbxSec3, Me.TbxDRCR3, Me.TbxWeight3, Me.TbxAmount3)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo4.Text <> "" Then
                    If ValidateRow(4) = True Then
                        SaveRow(sqlconn, trans, "4", Me.LueACNo4, Me.TbxSec4, Me.TbxDRCR4, Me.TbxWeight4, Me.TbxAmount4)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo5.Text <> "" Then
                    If ValidateRow(5) = True Then
                        SaveRow(sqlconn, trans, "5", Me.LueACNo5, Me.TbxSec5, Me.TbxDRCR5, Me.TbxWeight5, Me.TbxAmount5)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo6.Text <> "" Then
                    If ValidateRow(6) = True Then
                        SaveRow(sqlconn, trans, "6", Me.LueACNo6, Me.TbxSec6, Me.TbxDRCR6, Me.TbxWeight6, Me.TbxAmount6)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo7.Text <> "" Then
                    If ValidateRow(7) = True Then
                        SaveRow(sqlconn, trans, "7", Me.LueACNo7, Me.TbxSec7, Me.TbxDRCR7, Me.TbxWeight7, Me.TbxAmount7)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo8.Text <> "" Then
                    If ValidateRow(8) = True Then
                        SaveRow(sqlconn, trans, "8", Me.LueACNo8, Me.TbxSec8, Me.TbxDRCR8, Me.TbxWeight8, Me.TbxAmount8)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo9.Text <> "" Then
                    If ValidateRow(9) = True Then
                        SaveRow(sqlconn, trans, "9", Me.LueACNo9, Me.TbxSec9, Me.TbxDRCR9, Me.TbxWeight9, Me.TbxAmount9)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo10.Text <> "" Then
                    If ValidateRow(10) = True Then
                        SaveRow(sqlconn, trans, "10", Me.LueACNo10, Me.TbxSec10, Me.TbxDRCR10, Me.TbxWeight10, Me.TbxAmount10)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo11.Text <> "" Then
                    If ValidateRow(11) = True Then
                        SaveRow(sqlconn, trans, "11", Me.LueACNo11, Me.TbxSec11, Me.TbxDRCR11, Me.TbxWeight11, Me.TbxAmount11)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo12.Text <> "" Then
                    If ValidateRow(12) = True Then
                        SaveRow(sqlconn, trans, "12", Me.LueACNo12, Me.TbxSec12, Me.TbxDRCR12, Me.TbxWeight12, Me.TbxAmount12)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo13.Text <> "" Then
                    If ValidateRow(13) = True Then
                        SaveRow(sqlconn, trans, "13", Me.LueACNo13, Me.TbxSec13, Me.TbxDRCR13, Me.TbxWeight13, Me.TbxAmount13)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo14.Text <> "" Then
                    If ValidateRow(14) = True Then
                        SaveRow(sqlconn, trans, "14", Me.LueACNo14, Me.TbxSec14, Me.TbxDRCR14, Me.TbxWeight14, Me.TbxAmount14)
                    Else
                        Exit Sub
                    End If
                End If
                If Me.LueACNo15.Text <> "" Then
                    If ValidateRow(15) = True Then
                        SaveRow(sqlconn, trans, "15", Me.LueACNo15, Me.TbxSec15, Me.TbxDRCR15, Me.TbxWeight15, Me.TbxAmount15)
                    Else
                        Exit Sub
                    End If
                End If

                ' This commit runs only after every filled row has passed ValidateRow and been
                ' saved without an exception.
                trans.Commit()
                MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
            Catch ex As Exception
                ' Any exception from the header or a row rolls back everything this transaction
                ' wrote so far. The message is shown and the form keeps its contents.
                trans.Rollback()
                MsgBox(ex.Message)
                Exit Sub
            Finally
                sqlconn.Close()
            End Try

            ' This is reached only after a commit, so the form is cleared only then. The
            ' validation exits and a caught error above skip it.
            ClearForm()
            ' GetLastTransNo runs after ClearForm and before showReport, so the report receives
            ' whatever TbxTRANS_NO holds once those two calls have finished.
            GetLastTransNo()
            Me.TbxTRANS_NO.Focus()
            ' Tab indices are zero-based, so 1 selects the second page.
            Me.XtraTabControl1.SelectedTabPageIndex = 1
            showReport()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new GL02A_Report and points each of its tables at the configured server, database
    ''' and login. It then hands the report to the viewer with six discrete parameter values: three
    ''' label texts, the transaction number, and the book year and month.
    ''' </summary>
    Private Sub showReport()
        Dim MyReport As New GL02A_Report()

        Dim TableLogOnInfo As New TableLogOnInfo

        Dim ConInfo As New ConnectionInfo

        Dim paramFields As New ParameterFields

        Dim ParameterFields(20) As ParameterField
        Dim pv(20) As ParameterDiscreteValue

        ConInfo.ServerName = Configuration.CFDataSource
        ConInfo.DatabaseName = Configuration.CFDatabase
        ConInfo.UserID = Configuration.CFUser
        ConInfo.Password = Configuration.CFPasswd

        Dim crTables As Tables
        crTables = MyReport.Database.Tables
        ' Log-on info is applied table by table. Each table's own LogOnInfo is taken, given the
        ' shared ConnectionInfo and applied back to that table.
        For Each CrTable As CrystalDecisions.CrystalReports.Engine.Table In crTables
            TableLogOnInfo = CrTable.LogOnInfo
            TableLogOnInfo.ConnectionInfo = ConInfo
            CrTable.ApplyLogOnInfo(TableLogOnInfo)
        Next

        ' Parameter names must match those defined in the report. The three P_DISPLAY values are
        ' the texts of Label1, Label2 and Label4.
        ParameterFields(0) = New ParameterField
        ParameterFields(0).ParameterFieldName = "P_DISPLAY_1"
        pv(0) = New ParameterDiscreteValue
        pv(0).Value = Me.Label1.Text
        ParameterFields(0).CurrentValues.Add(pv(0))
        paramFields.Add(ParameterFields(0))

        ParameterFields(1) = New ParameterField
        ParameterFields(1).ParameterFieldName = "P_DISPLAY_2"
        pv(1) = New ParameterDiscreteValue
        pv(1).Value = Me.Label2.Text
        ParameterFields(1).CurrentValues.Add(pv(1))
        paramFields.Add(ParameterFields(1))

        ParameterFields(2) = New ParameterField
        ParameterFields(2).ParameterFieldName = "P_DISPLAY_3"
        pv(2) = New ParameterDiscreteValue
        pv(2).Value = Me.Label4.Text
        ParameterFields(2).CurrentValues.Add(pv(2))
        paramFields.Add(ParameterFields(2))

        ParameterFields(3) = New ParameterField
        ParameterFields(3).ParameterFieldName = "P_TRANS_NO"
        pv(3) = New ParameterDiscreteValue
        pv(3).Value = Me.TbxTRANS_NO.Text
        ParameterFields(3).CurrentValues.Add(pv(3))
        paramFields.Add(ParameterFields(3))

        ParameterFields(4) = New ParameterField
        ParameterFields(4).ParameterFieldName = "P_BOOK_YEAR"
        pv(4) = New ParameterDiscreteValue
        ' Year and month come from GlobalFunction, the same values the delete and search handlers
        ' pass to the database.
        pv(4).Value = GlobalFunction.ACC_YEAR
        ParameterFields(4).CurrentValues.Add(pv(4))
        paramFields.Add(ParameterFields(4))

        ParameterFields(5) = New ParameterField
        ParameterFields(5).ParameterFieldName = "P_BOOK_MONTH"
        pv(5) = New ParameterDiscreteValue
        pv(5).Value = GlobalFunction.ACC_MONTH
        ParameterFields(5).CurrentValues.Add(pv(5))
        paramFields.Add(ParameterFields(5))

        ' The parameters are set on the viewer, not on the report object, before ReplaceReport
        ' receives both.
        Me.CrystalReportViewer1.ParameterFieldInfo = paramFields
        ReplaceReport(Me.CrystalReportViewer1, MyReport)

    End Sub

    ''' <summary>
    ''' ClearForm is followed here by an explicit blanking of TbxTRANS_NO, whereas the save path
    ''' calls GetLastTransNo after ClearForm.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ClearForm()
        Me.TbxTRANS_NO.Text = ""
        Me.TbxTRANS_NO.Focus()
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        ' An empty transaction number stops the delete before any confirmation appears. The prompt
        ' names the field using Label1's text.
        If Me.TbxTRANS_NO.Text = "" Then
            MsgBox("กรุณาระบุ " & (Me.Label1.Text) & " ก่อน")
            Me.TbxTRANS_NO.Focus()
            Exit Sub
        Else
            ' Button2 is the default, so pressing Enter on this Yes/No dialog answers No and
            ' nothing is deleted.
            If MessageBox.Show("ต้องการลบข้อมูลนี้ใช่หรือไม่?", "ยืนยันการลบข้อมูล", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Try
                    sqlconn.Open()
                    Dim sqlcomm As SqlCommand = sqlconn.CreateCommand
                    sqlcomm.CommandType = CommandType.StoredProcedure
                    ' The delete itself is done by the GL02A_DELETE stored procedure. It is keyed
                    ' by branch, book year, book month, SelectedBook and the transaction number,
                    ' and it is passed the logged-in user.
                    sqlcomm.CommandText = "[GL02A_DELETE]"
                    sqlcomm.Parameters.AddWithValue("@P_BRANCH_CODE", Configuration.CF_ACC_BRANCH_CODE.ToString)
                    sqlcomm.Parameters.AddWithValue("@P_BOOK_YEAR", GlobalFunction.ACC_YEAR)
                    sqlcomm.Parameters.AddWithValue("@P_BOOK_MONTH", GlobalFunction.ACC_MONTH)
                    sqlcomm.Parameters.AddWithValue("@P_BOOK_NO", SelectedBook)
                    sqlcomm.Parameters.AddWithValue("@P_TRANS_NO", Me.TbxTRANS_NO.Text)
                    sqlcomm.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)
                    sqlcomm.ExecuteNonQuery()
                    MsgBox("ลบข้อมูลเรียบร้อยแล้ว")
                    ClearForm()
                    Me.TbxTRANS_NO.Text = ""
                    Me.TbxTRANS_NO.Focus()
                    ' Exit Sub here still runs the Finally block, so the connection is also closed
                    ' after a successful delete.
                    Exit Sub
                Catch ex As Exception
                    ' On failure the message is shown and the form keeps its contents, so the
                    ' delete can be tried again.
                    MsgBox(ex.Message)
                Finally
                    sqlconn.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub BtnSearchLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchLast.Click
        Try
            sqlconn.Open()

            Dim sqlcomm As SqlCommand = sqlconn.CreateCommand
            ' The empty-string test on @BOOK_DATE makes a blank TbxDay match every date. LIKE
            ' @PRIORTEXT + '%' is a prefix match, so prior text JV matches JV0001 and a blank box
            ' matches every number. Rows come back in descending TRANS_NO order.
            sqlcomm.CommandText = " select TRANS_NO, BOOK_DATE from GL_JOURNAL_HEADER " & _
                                  " where BRANCH_CODE = @BRANCH_CODE and BOOK_YEAR = @BOOK_YEAR " & _
                                  "   and BOOK_MONTH = @BOOK_MONTH and BOOK_NO = @BOOK_NO " & _
                                  "   and ('' = @BOOK_DATE or BOOK_DATE = @BOOK_DATE) and TRANS_NO like @PRIORTEXT + '%' " & _
                                  " order by TRANS_NO desc, BOOK_DATE desc"

            sqlcomm.Parameters.AddWithValue("@BRANCH_CODE", Configuration.CF_ACC_BRANCH_CODE.ToString)
            sqlcomm.Parameters.AddWithValue("@BOOK_YEAR", GlobalFunction.ACC_YEAR)
            sqlcomm.Parameters.AddWithValue("@BOOK_MONTH", GlobalFunction.ACC_MONTH)
            sqlcomm.Parameters.AddWithValue("@BOOK_DATE", Me.TbxDay.Text)
            sqlcomm.Parameters.AddWithValue("@PRIORTEXT", Me.TbxPriorText.Text)
            sqlcomm.Parameters.AddWithValue("@BOOK_NO", SelectedBook.ToString)

            Dim Adapter As New SqlDataAdapter
            Adapter.SelectCommand = sqlcomm
            Dim dt As New DataTable
            ' When nothing matches, Fill leaves the table empty, and binding it replaces any
            ' earlier results in the grid.
            Adapter.Fill(dt)
            Me.GridSearch.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    Private Sub GridSearch_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridSearch.DoubleClick
        ' Requiring focus on the grid and at least one row keeps a double-click on an empty grid
        ' from reading a TRANS_NO cell that does not exist.
        If Me.GridSearch.IsFocused = True Then
            If GridViewSearch.RowCount > 0 Then
                ' The chosen TRANS_NO goes into TbxTRANS_NO_LAST, not TbxTRANS_NO, and ClosePopup
                ' then closes that editor's drop-down.
                Me.TbxTRANS_NO_LAST.Text = GridViewSearch.GetFocusedRowCellValue("TRANS_NO").ToString()
                Me.TbxTRANS_NO_LAST.ClosePopup()
            End If
        End If
    End Sub

End Class
