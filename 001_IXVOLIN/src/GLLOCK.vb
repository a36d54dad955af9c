' Locks and unlocks single months of a general-ledger year, stored in GL_YEARMONTH_LOCK, where a
' row whose GL_LOCK_FLAG is "*" marks a locked month. On load, fillList builds the year list from
' the table plus two years past the highest recorded one. The focused year's twelve months are
' then read through checkStatus and shown as check boxes by doStatus. Ticking a box only recolors
' it; btnTest_Click then passes each box to doQuery, which inserts, locks or unlocks rows to
' match, and afterwards the list is rebuilt and the same year refocused. Every query opens and
' closes the shared sqlconn itself, so its connection string must be set before the first one,
' which the load handler does.
Imports System.Data.SqlClient
Public Class GLLOCK

#Region " Code Region "

#Region "Variables"

#End Region

#Region "Procedure"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' method name: countArray
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function countArray(ByVal strYear As String) As Integer
        ' Count(LOCK_MONTH) counts the rows for the year whose month is not NULL, so a year with
        ' all twelve months recorded gives 12 and an unknown year gives 0. It opens sqlconn
        ' without setting the connection string, so an earlier caller must have set it.
        Dim cc As Integer
        sqlconn.Open()
        Dim cmd As SqlCommand = sqlconn.CreateCommand()
        cmd.Parameters.AddWithValue("@LOCK_Y", strYear)
        cmd.CommandText = "SELECT Count(LOCK_MONTH) FROM GL_YEARMONTH_LOCK WHERE LOCK_YEAR=@LOCK_Y"
        cc = CInt(cmd.ExecuteScalar)
        sqlconn.Close()
        Return cc
    End Function

#End Region

#End Region

#Region "event"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Purpose Set button state
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub GLLOCK_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Turns the main menu's entry for this form back on when the form closes.
        MainMenu.NavGLLOCK.Enabled = True
    End Sub


    ''' <summary>
    ''' Reads the distinct years in ascending order and overwrites year with each one, so the last
    ''' row read, the largest by the column's sort order, is returned. With no rows it returns an
    ''' empty string, which fillList checks for. It sets the connection string itself, so it does
    ''' not depend on the load handler.
    ''' </summary>
    Private Function getLatestYear() As String
        Me.sqlconn.ConnectionString = Configuration.GetSqlConnString
        Me.sqlconn.Open()
        Dim year As String = ""
        Try
            Dim cmd As SqlCommand = Me.sqlconn.CreateCommand()
            cmd.CommandText = "select DISTINCT LOCK_YEAR from GL_YEARMONTH_LOCK ORDER BY LOCK_YEAR ASC"
            Dim dr As SqlDataReader = cmd.ExecuteReader()

            While dr.Read
                year = dr(0)
            End While
        Finally
            Me.sqlconn.Close()
        End Try
        Return year
    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' method name: event load
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub GLLOCK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string has to be set before fillList, because fillList opens sqlconn
        ' directly. The month boxes are filled only when the list has rows, since GetDataFromGrid
        ' reads its year from the focused row.
        Me.sqlconn.ConnectionString = Configuration.GetSqlConnString
        Me.fillList()


        If GridView1.RowCount > 0 Then
            GetDataFromGrid()
        End If

    End Sub

    ''' <summary>
    ''' Searches the named column from row handle 0 for SearchText, moves the view's focus to the
    ''' handle found and returns it. If the column lookup or the search throws, the error is shown
    ''' in a message box and the method returns what ColIndex held, which is 0 if the search had not
    ''' run.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ColumnName As String, ByVal SearchText As String) As Integer
        Dim View As DevExpress.XtraGrid.Views.Base.ColumnView = CType(GridCtr.MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
        Dim ColIndex As Integer
        Dim GridCol As DevExpress.XtraGrid.Columns.GridColumn
        ColIndex = 0
        Try
            GridCol = View.Columns(ColumnName)
            ColIndex = View.LocateByValue(0, GridCol, SearchText)
            GridViewCtr.FocusedRowHandle = ColIndex
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ColIndex

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' method name: sub FillList
    ' Purpose:FILL LIST DDL YEAR
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub fillList()
        Try
            Me.sqlconn.Open()

            Dim da As New SqlDataAdapter
            da.SelectCommand = Me.sqlconn.CreateCommand()
            da.SelectCommand.CommandText = "select DISTINCT LOCK_YEAR from GL_YEARMONTH_LOCK ORDER BY LOCK_YEAR ASC"
            ' Clearing before Fill keeps a second call, made after a save, from adding a second
            ' copy of the recorded years.
            LOCKTable.Clear()
            da.Fill(Me.LOCKTable)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.sqlconn.Close()
        End Try

        ' getLatestYear returns the highest recorded year, so LatestYear is one past it and
        ' NextYear is two past it. For example, if 2010 is the highest recorded year, rows 2011
        ' and 2012 are appended. These two rows are not in the table until a month in them is
        ' locked. With an empty table, getLatestYear returns an empty string, and the rows are
        ' the working year (ACC_YEAR) and the one after it.
        Dim recordedYear As String = getLatestYear()
        Dim LatestYear As Integer = If(recordedYear = "", ACC_YEAR, CInt(recordedYear) + 1)
        Dim NextYear As String = CStr(LatestYear + 1)

        Dim rowNew As DataRow
        ' These rows are added to LOCKDS in memory only, and nothing in this form saves them. They
        ' therefore come back after every refresh until a month in one of those years is locked.
        rowNew = LOCKDS.Tables(0).Rows.Add(New Object() {LatestYear})
        rowNew = LOCKDS.Tables(0).Rows.Add(New Object() {NextYear})


    End Sub

    ''' <summary>
    ''' Takes the year from the focused row and sets each of the twelve boxes from its stored state,
    ''' with one checkStatus round trip per month. Setting Checked here also fires that box's
    ''' CheckStateChanged handler, which applies the same color doStatus does. Callers check
    ''' RowCount first because a focused row is needed.
    ''' </summary>
    Private Sub GetDataFromGrid()
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString

        Me.doStatus(checkJan, checkStatus(1, yy))
        Me.doStatus(checkFeb, checkStatus(2, yy))
        Me.doStatus(checkMar, checkStatus(3, yy))
        Me.doStatus(checkApr, checkStatus(4, yy))
        Me.doStatus(checkMay, checkStatus(5, yy))
        Me.doStatus(checkJun, checkStatus(6, yy))
        Me.doStatus(checkJul, checkStatus(7, yy))
        Me.doStatus(checkAug, checkStatus(8, yy))
        Me.doStatus(checkSep, checkStatus(9, yy))
        Me.doStatus(checkOct, checkStatus(10, yy))
        Me.doStatus(checkNov, checkStatus(11, yy))
        Me.doStatus(checkDec, checkStatus(12, yy))
        Me.TbxYear.Text = yy

    End Sub


    ''' <summary>
    ''' Returns 1 when the row for that year and month has the flag "*". It returns 2 when the row
    ''' exists with any other flag value, including NULL, whose ToString is an empty string, and 3
    ''' when there is no row. If the query throws, the message is shown and no Return runs, so the
    ''' function gives 0, which matches no case in doStatus or doQuery. A Return inside Try still
    ''' runs Finally, so the connection is closed on every path.
    ''' </summary>
    Private Function checkStatus(ByVal monthVal As Integer, ByVal yearVal As String) As Integer
        Try
            sqlconn.Open()
            Dim cmd As SqlCommand = sqlconn.CreateCommand()
            cmd.CommandText = "SELECT GL_LOCK_FLAG FROM GL_YEARMONTH_LOCK  WHERE LOCK_YEAR = @YEAR  AND LOCK_MONTH = @MONTH "
            cmd.Parameters.AddWithValue("@YEAR", yearVal)
            cmd.Parameters.AddWithValue("@MONTH", monthVal)

            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.Read Then
                If dr("GL_LOCK_FLAG").ToString = "*" Then
                    Return 1
                Else
                    Return 2

                End If
            Else
                Return 3
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Maps a checkStatus result onto one box. A result of 1 ticks the box and colors it orange.
    ''' Results 2 and 3 both clear it to white, so an unlocked row and a missing row look the same.
    ''' Any other value, such as the 0 from a failed query, leaves the box as it was.
    ''' </summary>
    Private Sub doStatus(ByVal checkCtrl As DevExpress.XtraEditors.CheckEdit, ByVal i As Integer)

        Select Case i
            Case 1
                checkCtrl.Checked = True
                checkCtrl.BackColor = Color.Orange
            Case 2
                checkCtrl.Checked = False
                checkCtrl.BackColor = Color.White
            Case 3
                checkCtrl.Checked = False
                checkCtrl.BackColor = Color.White
        End Select

    End Sub

    ''' <summary>
    ''' Reacts only while the grid control itself has focus, so focus moves made in code while
    ''' another control holds focus do not reload the boxes.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridControl1.IsFocused = True Then

            If GridView1.RowCount > 0 Then
                GetDataFromGrid()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Reloads the boxes whenever the view gains focus, which also discards any ticks not yet saved
    ''' for the focused year.
    ''' </summary>
    Private Sub GridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.GotFocus
        If GridView1.RowCount > 0 Then
            GetDataFromGrid()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Each month box's handler only recolors the box to match its tick: orange when ticked, white
    ''' when clear. The database is not touched until btnTest_Click runs.
    ''' </summary>
    Private Sub checkJan_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkJan.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkJan.Checked = True Then
            checkJan.BackColor = Color.Orange
        Else
            checkJan.BackColor = Color.White
        End If
    End Sub

    Private Sub checkFeb_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkFeb.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkFeb.Checked = True Then
            checkFeb.BackColor = Color.Orange
        Else
            checkFeb.BackColor = Color.White
        End If
    End Sub

    Private Sub checkMar_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkMar.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkMar.Checked = True Then
            checkMar.BackColor = Color.Orange
        Else
            checkMar.BackColor = Color.White
        End If
    End Sub
    Private Sub checkApr_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkApr.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkApr.Checked = True Then
            checkApr.BackColor = Color.Orange
        Else
            checkApr.BackColor = Color.White
        End If
    End Sub
    Private Sub checkMay_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkMay.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkMay.Checked = True Then
            checkMay.BackColor = Color.Orange
        Else
            checkMay.BackColor = Color.White
        End If
    End Sub
    Private Sub checkJun_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkJun.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkJun.Checked = True Then
            checkJun.BackColor = Color.Orange
        Else
            checkJun.BackColor = Color.White
        End If
    End Sub
    Private Sub checkJul_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkJul.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkJul.Checked = True Then
            checkJul.BackColor = Color.Orange
        Else
            checkJul.BackColor = Color.White
        End If
    End Sub
    Private Sub checkAug_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkAug.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkAug.Checked = True Then
            checkAug.BackColor = Color.Orange
        Else
            checkAug.BackColor = Color.White
        End If
    End Sub
    Private Sub checkSep_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkSep.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkSep.Checked = True Then
            checkSep.BackColor = Color.Orange
        Else
            checkSep.BackColor = Color.White
        End If
    End Sub
    Private Sub checkOct_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkOct.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkOct.Checked = True Then
            checkOct.BackColor = Color.Orange
        Else
            checkOct.BackColor = Color.White
        End If
    End Sub
    Private Sub checkNov_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkNov.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkNov.Checked = True Then
            checkNov.BackColor = Color.Orange
        Else
            checkNov.BackColor = Color.White
        End If
    End Sub
    Private Sub checkDec_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkDec.CheckStateChanged
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        If checkDec.Checked = True Then
            checkDec.BackColor = Color.Orange
        Else
            checkDec.BackColor = Color.White
        End If
    End Sub


    ''' <summary>
    ''' Compares the box with the stored state for one month and returns one summary line. Each
    ''' ElseIf queries the database again, and a lock, unlock or insert is read back, so a month can
    ''' cost up to four lookups. Unchecking a month that has no row writes nothing. An unlock keeps
    ''' the row with a NULL flag, so that month later reads as 2.
    ''' </summary>
    Private Function doQuery(ByVal checkCtrl As DevExpress.XtraEditors.CheckEdit, ByVal monthVal As Integer, ByVal yearVal As String) As String
        Dim msg As String = String.Empty

        If (checkCtrl.Checked = True) Then
            ' Status 1 means the row is already locked, so nothing is written and the month is
            ' reported unchanged.
            If (Me.checkStatus(monthVal, yearVal) = 1) Then
                msg = "เดือน : " & monthVal & " ไม่มีการเปลี่ยนแปลงใดๆ " & vbNewLine
            ElseIf (checkStatus(monthVal, yearVal) = 2) Then
                Me.updateToLock(monthVal, yearVal)
                ' The lock message is added only when a second read confirms the flag is now "*".
                ' If updateToLock failed and showed its error, this month adds nothing to the
                ' summary.
                If Me.checkStatus(monthVal, yearVal) = 1 Then
                    msg = "เดือน : " & monthVal & " เปลี่ยนสู่สถานะล็อค" & vbNewLine
                End If
            ElseIf (checkStatus(monthVal, yearVal) = 3) Then
                ' No row exists yet, so a new one is inserted that already carries the lock flag.
                Me.insertNew(monthVal, yearVal)
                If Me.checkStatus(monthVal, yearVal) = 1 Then
                    msg = "เดือน : " & monthVal & " เพิ่มใหม่ลงในระบบ" & vbNewLine
                End If
            End If
        Else
            If Me.checkStatus(monthVal, yearVal) = 1 Then
                ' The message needs the read-back to return 2, which is what a NULL flag gives.
                Me.updateToNull(monthVal, yearVal)
                If Me.checkStatus(monthVal, yearVal) = 2 Then
                    msg = "เดือน : " & monthVal & " เปลี่ยนสู่สถานะปลดล็อค" & vbNewLine
                End If
            ElseIf Me.checkStatus(monthVal, yearVal) = 2 Then
                msg = "เดือน : " & monthVal & " ไม่มีการเปลี่ยนแปลงใดๆ " & vbNewLine
            ElseIf Me.checkStatus(monthVal, yearVal) = 3 Then
                msg = "เดือน : " & monthVal & " ไม่มีการเปลี่ยนแปลงใดๆและยังไม่มีในฐานข้อมูล " & vbNewLine
            End If
        End If
        ' If every branch misses, as when checkStatus returns 0 after an error, msg stays empty
        ' and the month does not appear in the summary.
        Return msg
    End Function

    ''' <summary>
    ''' Sets the flag to "*" on the existing row for that month and year and stamps the login user
    ''' and the server's current time. If no row matches, nothing changes, and doQuery detects this
    ''' by reading the status back.
    ''' </summary>
    Private Sub updateToLock(ByVal monthVal As Integer, ByVal yearVal As String)
        Try
            Me.sqlconn.Open()
            Dim cmd As SqlCommand = Me.sqlconn.CreateCommand
            cmd.CommandText = "UPDATE GL_YEARMONTH_LOCK SET GL_LOCK_FLAG = @FLAG  ,USER_ID = @USER, UPDATE_DATE=getdate() " & _
                            " WHERE LOCK_MONTH = @MONTH  AND LOCK_YEAR = @YEAR "
            ' SqlClient binds parameters by name, so adding them in a different order from the
            ' placeholders does not matter.
            cmd.Parameters.AddWithValue("@FLAG", "*")
            cmd.Parameters.AddWithValue("@MONTH", monthVal)
            cmd.Parameters.AddWithValue("@YEAR", yearVal)
            cmd.Parameters.AddWithValue("@USER", Configuration.LoginUser)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Performs the same update as updateToLock but writes DBNull, which checkStatus afterwards
    ''' reports as 2. The row stays and gets a new user and time stamp.
    ''' </summary>
    Private Sub updateToNull(ByVal monthVal As Integer, ByVal yearVal As String)
        Try
            Me.sqlconn.Open()
            Dim cmd As SqlCommand = Me.sqlconn.CreateCommand
            cmd.CommandText = "UPDATE GL_YEARMONTH_LOCK SET GL_LOCK_FLAG = @FLAG  ,USER_ID = @USER, UPDATE_DATE=getdate() " & _
                            " WHERE LOCK_MONTH = @MONTH  AND LOCK_YEAR = @YEAR "
            cmd.Parameters.AddWithValue("@FLAG", DBNull.Value)
            cmd.Parameters.AddWithValue("@MONTH", monthVal)
            cmd.Parameters.AddWithValue("@YEAR", yearVal)
            cmd.Parameters.AddWithValue("@USER", Configuration.LoginUser)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub
    Private Sub insertNew(ByVal monthVal As Integer, ByVal yearVal As String)
        Try
            Me.sqlconn.Open()
            Dim cmd As SqlCommand = Me.sqlconn.CreateCommand
            ' The INSERT names no columns, so its values must follow the table's column order:
            ' year, month, flag, user, then the server time. A duplicate key or a changed table
            ' layout shows up only as a message box.
            cmd.CommandText = "INSERT INTO GL_YEARMONTH_LOCK VALUES(@YEAR, @MONTH, @FLAG, @USER, getdate())"
            cmd.Parameters.AddWithValue("@FLAG", "*")
            cmd.Parameters.AddWithValue("@MONTH", monthVal)
            cmd.Parameters.AddWithValue("@YEAR", yearVal)
            cmd.Parameters.AddWithValue("@USER", Configuration.LoginUser)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the boxes for the focused year. Each month's doQuery compares its box with the table
    ''' and writes what differs, and the results are joined into one message box. fillList then
    ''' rebuilds the list, because locking a month in one of the two appended years makes that year
    ''' recorded. For example, with 2010 highest, locking a month in 2011 turns the appended pair
    ''' into 2012 and 2013. FindGridRow finally refocuses the saved year.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click


        ' The year is read from the focused row before any writes, so a row must be focused when
        ' the button is pressed.
        Dim yy As String = GridView1.GetFocusedRowCellValue("LOCK_YEAR").ToString
        Dim msg As String = String.Empty

        msg &= Me.doQuery(Me.checkJan, 1, yy)
        msg &= Me.doQuery(Me.checkFeb, 2, yy)
        msg &= Me.doQuery(Me.checkMar, 3, yy)
        msg &= Me.doQuery(Me.checkApr, 4, yy)
        msg &= Me.doQuery(Me.checkMay, 5, yy)
        msg &= Me.doQuery(Me.checkJun, 6, yy)
        msg &= Me.doQuery(Me.checkJul, 7, yy)
        msg &= Me.doQuery(Me.checkAug, 8, yy)
        msg &= Me.doQuery(Me.checkSep, 9, yy)
        msg &= Me.doQuery(Me.checkOct, 10, yy)
        msg &= Me.doQuery(Me.checkNov, 11, yy)
        msg &= Me.doQuery(Me.checkDec, 12, yy)
        MsgBox(msg)


        Me.fillList()

        Me.FindGridRow(Me.GridControl1, GridView1, "LOCK_YEAR", yy)

    End Sub
End Class
