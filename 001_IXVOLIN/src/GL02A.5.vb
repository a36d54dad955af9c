' Runs a journal entry form that keeps one header and up to fifteen account rows, each row being
' an account box, section, debit/credit flag, weight and amount. On load, the user picks a book,
' and the form sets its labels and date masks from GL_JOURNAL_TYPE. It also sets up every account
' lookup box. When the user leaves the transaction number box, the form looks that number up in
' GL_JOURNAL_HEADER; in mode "A" an existing number is refused, and in other modes its header is
' loaded and its rows are then filled by LoadTable. SaveHeader and SaveRow write the header and
' the rows through stored procedures, and both must share the caller's connection and transaction.
Imports System.Data.SqlClient
Partial Public Class GL02A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False for the first row, from 1 to 15, whose section, debit/credit, weight or amount
    ''' box is empty. It shows a message and moves focus to that row's account box. The account box
    ''' itself is not tested here, and any RowNo outside 1 to 15 falls through to True.
    ''' </summary>
    Private Function ValidateRow(ByVal RowNo As Integer) As Boolean
        If RowNo = 1 Then
            ' Or in VB does not short-circuit, but every operand is a plain Text comparison, so
            ' all four boxes are simply read each time.
            If TbxSec1.Text = "" Or TbxDRCR1.Text = "" Or TbxWeight1.Text = "" Or TbxAmount1.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo1.Focus()
                Return False
            End If
        ElseIf RowNo = 2 Then
            If TbxSec2.Text = "" Or TbxDRCR2.Text = "" Or TbxWeight2.Text = "" Or TbxAmount2.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo2.Focus()
                Return False
            End If
        ElseIf RowNo = 3 Then
            If TbxSec3.Text = "" Or TbxDRCR3.Text = "" Or TbxWeight3.Text = "" Or TbxAmount3.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo3.Focus()
                Return False
            End If
        ElseIf RowNo = 4 Then
            If TbxSec4.Text = "" Or TbxDRCR4.Text = "" Or TbxWeight4.Text = "" Or TbxAmount4.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo4.Focus()
                Return False
            End If
        ElseIf RowNo = 5 Then
            If TbxSec5.Text = "" Or TbxDRCR5.Text = "" Or TbxWeight5.Text = "" Or TbxAmount5.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo5.Focus()
                Return False
            End If
        ElseIf RowNo = 6 Then
            If TbxSec6.Text = "" Or TbxDRCR6.Text = "" Or TbxWeight6.Text = "" Or TbxAmount6.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo6.Focus()
                Return False
            End If
        ElseIf RowNo = 7 Then
            If TbxSec7.Text = "" Or TbxDRCR7.Text = "" Or TbxWeight7.Text = "" Or TbxAmount7.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo7.Focus()
                Return False
            End If
        ElseIf RowNo = 8 Then
            If TbxSec8.Text = "" Or TbxDRCR8.Text = "" Or TbxWeight8.Text = "" Or TbxAmount8.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo8.Focus()
                Return False
            End If
        ElseIf RowNo = 9 Then
            If TbxSec9.Text = "" Or TbxDRCR9.Text = "" Or TbxWeight9.Text = "" Or TbxAmount9.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo9.Focus()
                Return False
            End If
        ElseIf RowNo = 10 Then
            If TbxSec10.Text = "" Or TbxDRCR10.Text = "" Or TbxWeight10.Text = "" Or TbxAmount10.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo10.Focus()
                Return False
            End If
        ElseIf RowNo = 11 Then
            If TbxSec11.Text = "" Or TbxDRCR11.Text = "" Or TbxWeight11.Text = "" Or TbxAmount11.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo11.Focus()
                Return False
            End If
        ElseIf RowNo = 12 Then
            If TbxSec12.Text = "" Or TbxDRCR12.Text = "" Or TbxWeight12.Text = "" Or TbxAmount12.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo12.Focus()
                Return False
            End If
        ElseIf RowNo = 13 Then
            If TbxSec13.Text = "" Or TbxDRCR13.Text = "" Or TbxWeight13.Text = "" Or TbxAmount13.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo13.Focus()
                Return False
            End If
        ElseIf RowNo = 14 Then
            If TbxSec14.Text = "" Or TbxDRCR14.Text = "" Or TbxWeight14.Text = "" Or TbxAmount14.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo14.Focus()
                Return False
            End If
        ElseIf RowNo = 15 Then
            If TbxSec15.Text = "" Or TbxDRCR15.Text = "" Or TbxWeight15.Text = "" Or TbxAmount15.Text = "" Then
                MsgBox("กรุณากรอกข้อมูลในแถวให้ครบถ้วน")
                LueACNo15.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the journal header with the GL02A_SAVE_HEADER procedure, using the connection and
    ''' transaction supplied by the caller. The caller owns opening, commit and rollback.
    ''' </summary>
    Private Sub SaveHeader(ByVal sqlcon As SqlConnection, ByVal TC As SqlTransaction)
        Dim ActionMode As String
        ' FormMode is sent as @P_ACTION, so the stored procedure receives the same mode letter
        ' that the rest of the form branches on ("A" or otherwise).
        ActionMode = FormMode

        Dim sqlcmd As SqlCommand
        sqlcmd = sqlcon.CreateCommand
        sqlcmd.Connection = sqlcon
        ' SqlClient throws if a command runs on a connection that has a pending local transaction
        ' but the command has no Transaction set. The header and the rows must therefore carry the
        ' same TC.
        sqlcmd.Transaction = TC
        sqlcmd.CommandType = CommandType.StoredProcedure
        sqlcmd.CommandText = "[GL02A_SAVE_HEADER]"


        sqlcmd.Parameters.AddWithValue("@P_ACTION", ActionMode)
        ' Branch, year, month, book, transaction number and book date are the same six values that
        ' SaveRow sends. They are what ties the rows to this header.
        sqlcmd.Parameters.AddWithValue("@P_BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
        sqlcmd.Parameters.AddWithValue("@P_BOOK_YEAR", GlobalFunction.ACC_YEAR)
        sqlcmd.Parameters.AddWithValue("@P_BOOK_MONTH", GlobalFunction.ACC_MONTH)
        sqlcmd.Parameters.AddWithValue("@P_BOOK_NO", SelectedBook)
        sqlcmd.Parameters.AddWithValue("@P_TRANS_NO", TbxTRANS_NO.Text)

        sqlcmd.Parameters.AddWithValue("@P_BOOK_DATE", TbxBOOK_DATE.Text)
        sqlcmd.Parameters.AddWithValue("@P_REF1", TbxREF1.Text)
        ' Empty REF2 text is sent as DBNull, and any other text goes through ThaiDate2DBDate. IIf
        ' evaluates both of its arguments, so the conversion call is made even when the box is
        ' empty.
        sqlcmd.Parameters.AddWithValue("@P_REF2", IIf(TbxREF2.Text = "", DBNull.Value, GlobalFunction.ThaiDate2DBDate(TbxREF2.Text)))
        sqlcmd.Parameters.AddWithValue("@P_DESC1", TbxDESC1.Text)
        sqlcmd.Parameters.AddWithValue("@P_DESC2", TbxDESC2.Text)
        sqlcmd.Parameters.AddWithValue("@P_DESC3", TbxDESC3.Text)
        sqlcmd.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)

        sqlcmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes one account row with GL02A_SAVE_ITEM inside the caller's transaction. The caller
    ''' passes the row number as a string along with that row's five boxes, so one method serves all
    ''' fifteen rows.
    ''' </summary>
    Private Sub SaveRow(ByVal sqlcon As SqlConnection, ByVal TC As SqlTransaction, ByVal ItemNo As String, ByVal ACNoBox As TextBoxWithSearch, ByVal SecBox As DevExpress.XtraEditors.TextEdit, ByVal DRCRBox As DevExpress.XtraEditors.TextEdit, ByVal WeightBox As DevExpress.XtraEditors.TextEdit, ByVal AmountBox As DevExpress.XtraEditors.TextEdit)
        Dim sqlcmd As SqlCommand
        sqlcmd = sqlcon.CreateCommand
        sqlcmd.Connection = sqlcon
        sqlcmd.Transaction = TC
        sqlcmd.CommandType = CommandType.StoredProcedure
        sqlcmd.CommandText = "[GL02A_SAVE_ITEM]"

        sqlcmd.Parameters.AddWithValue("@P_BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
        sqlcmd.Parameters.AddWithValue("@P_BOOK_YEAR", GlobalFunction.ACC_YEAR)
        sqlcmd.Parameters.AddWithValue("@P_BOOK_MONTH", GlobalFunction.ACC_MONTH)
        sqlcmd.Parameters.AddWithValue("@P_BOOK_NO", SelectedBook)
        sqlcmd.Parameters.AddWithValue("@P_TRANS_NO", TbxTRANS_NO.Text)
        sqlcmd.Parameters.AddWithValue("@P_BOOK_DATE", TbxBOOK_DATE.Text)
        sqlcmd.Parameters.AddWithValue("@P_ITEM_NO", ItemNo)
        sqlcmd.Parameters.AddWithValue("@P_ACC_NO", ACNoBox.Text)
        sqlcmd.Parameters.AddWithValue("@P_SECT_NO", SecBox.Text)
        sqlcmd.Parameters.AddWithValue("@P_DEBIT_CREDIT", DRCRBox.Text)
        ' Weight and amount are sent as the editors' EditValue rather than their Text, so the
        ' procedure gets the editor's typed value and not the formatted display string.
        sqlcmd.Parameters.AddWithValue("@P_WEIGHT", WeightBox.EditValue)
        sqlcmd.Parameters.AddWithValue("@P_AMOUNT", AmountBox.EditValue)
        sqlcmd.Parameters.AddWithValue("@P_USER_ID", Configuration.LoginUser)

        sqlcmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The same form serves two menu entries. When it closes, it re-enables NavGL02A in mode "A"
    ''' and NavGL02B in any other mode.
    ''' </summary>
    Private Sub GL02A_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FormMode = "A" Then
            MainMenu.NavGL02A.Enabled = True
        Else
            MainMenu.NavGL02B.Enabled = True
        End If

    End Sub

    Private Sub GL02A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' sqlconn is the form-wide connection. The header query, the transaction number lookup and
        ' the account lookup boxes all reuse it.
        sqlconn.ConnectionString = Configuration.GetSqlConnString
        Dim SelectBookDiag As New SelectBookDialog
        SelectBookDiag.ShowDialog()

        ' List position maps to book number, so index 0 becomes book 1. If nothing is selected,
        ' the form closes and the rest of the setup is skipped.
        If SelectBookDiag.LstBook.SelectedIndex > -1 Then
            SelectedBook = SelectBookDiag.LstBook.SelectedIndex + 1
            ' The first two characters of the chosen list item are removed before its text is
            ' added to the title.
            LblTitle.Text &= "  -  " & SelectBookDiag.LstBook.SelectedItem.ToString.Remove(0, 2)
        Else
            MsgBox("ยังไม่ได้เลือกสมุด")
            Me.Close()
            Exit Sub
        End If
        ' ClearForm runs only after a book has been chosen and before the book's labels are read.
        ClearForm()
        Dim sqlcmd As SqlCommand
        Dim sqldr As SqlDataReader
        Dim I As Integer
        Try
            sqlconn.Open()

            sqlcmd = sqlconn.CreateCommand()
            sqlcmd.CommandText = "select display1, display2, display3, book_abbr from gl_journal_type WHERE BOOK_NO = @BOOK_NO"
            sqlcmd.Parameters.AddWithValue("@BOOK_NO", SelectedBook.ToString)

            sqldr = sqlcmd.ExecuteReader

            ' The labels, masks and book abbreviation are set only if GL_JOURNAL_TYPE has a row
            ' for this book. Otherwise they keep their designer values.
            If sqldr.Read Then
                Label1_Last.Text = "LAST " & sqldr.Item("display1").ToString
                Label1.Text = sqldr.Item("display1").ToString
                Label2.Text = sqldr.Item("display2").ToString
                ' Shows the valid day range of the accounting month; a 30-day month gives "DATE
                ' (1-30)".
                Label3.Text = "DATE (1-" & DateTime.DaysInMonth(GlobalFunction.ACC_YEAR, GlobalFunction.ACC_MONTH).ToString & ")"
                TbxBOOK_DATE.Properties.Mask.EditMask = "1"
                TbxREF2.Properties.Mask.EditMask = "01"

                ' Builds alternation masks day by day. For a 30-day month, TbxBOOK_DATE ends as
                ' "1|2|…|30", and TbxREF2 collects the zero-padded days "01|02|…|30".
                For I = 2 To DateTime.DaysInMonth(GlobalFunction.ACC_YEAR, GlobalFunction.ACC_MONTH)
                    TbxBOOK_DATE.Properties.Mask.EditMask &= "|" & I.ToString
                    TbxREF2.Properties.Mask.EditMask &= "|" & I.ToString("0#")
                Next

                Label4.Text = sqldr.Item("display3").ToString

                ' Wraps the REF2 day choices and fixes the month and year. For month 4 with 30
                ' days, this gives "(01|02|…|30)/04/" followed by ACC_YEAR, so REF2 can only be a
                ' dd/MM/yyyy date inside the accounting month.
                TbxREF2.Properties.Mask.EditMask = "(" & TbxREF2.Properties.Mask.EditMask & ")/" & GlobalFunction.ACC_MONTH.ToString("0#") & "/" & GlobalFunction.ACC_YEAR.ToString

                TbxBOOK.Text = sqldr.Item("book_abbr").ToString

            End If


        Catch myerror As Exception
            MsgBox(myerror.Message())
        Finally
            ' The connection is closed before GetLastTransNo and the lookup-box setup, both of
            ' which are handed or may use the same sqlconn.
            sqlconn.Close()
        End Try
        GetLastTransNo()

        ' TbxDay takes a copy of the day mask built above. This must come after the reader block,
        ' or it would copy the designer mask.
        TbxDay.Properties.Mask.Assign(TbxBOOK_DATE.Properties.Mask)

        Dim SelectStr As Object
        Dim mp As DevExpress.XtraEditors.Mask.MaskProperties

        ' One query text and one MaskProperties instance are handed to all fifteen account boxes.
        ' The query limits accounts to ACC_TYPE '0' in the current ACC_YEAR.
        SelectStr = "select ACC_NO, ACC_NAME_ENG from GL_CHART where ACC_TYPE = '0' and ACC_YEAR = '" & GlobalFunction.ACC_YEAR.ToString() & "' and ACC_NO like '@_KEY%'"
        mp = New DevExpress.XtraEditors.Mask.MaskProperties
        ' The regular expression accepts exactly five digits with a first digit from 1 to 6. For
        ' example, "41010" matches, while "71010" and "4101" do not.
        mp.EditMask = "[1-6]\d{4}"
        mp.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        mp.ShowPlaceHolders = False
        mp.IgnoreMaskBlank = True
        LueACNo1.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo2.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo3.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo4.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo5.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo6.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo7.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo8.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo9.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo10.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo11.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo12.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo13.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo14.InitControl(sqlconn, "ACC_NO", SelectStr, mp)
        LueACNo15.InitControl(sqlconn, "ACC_NO", SelectStr, mp)

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the transaction number box. An empty box does nothing. Otherwise the
    ''' form is cleared, and the header for this branch, year, month, book and number is looked up.
    ''' </summary>
    Private Sub TbxTRANS_NO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxTRANS_NO.Leave
        If TbxTRANS_NO.Text = "" Then Exit Sub
        ClearForm()
        Dim sqlDr As SqlDataReader
        Dim flgFound As Boolean = False
        Try
            sqlconn.Open()

            Dim sqlcmd As SqlCommand
            sqlcmd = sqlconn.CreateCommand
            sqlcmd.CommandText = " select TRANS_NO,BOOK_DATE,REF1,REF2,DESC1,DESC2,DESC3" & _
                                 " from GL_JOURNAL_HEADER " & _
                                 "  where BRANCH_CODE = @BRANCH_CODE and BOOK_YEAR = @BOOK_YEAR " & _
                                 "    and BOOK_MONTH = @BOOK_MONTH and BOOK_NO = @BOOK_NO " & _
                                 "    and TRANS_NO = @TRANS_NO "
            sqlcmd.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
            sqlcmd.Parameters.AddWithValue("@BOOK_YEAR", GlobalFunction.ACC_YEAR)
            sqlcmd.Parameters.AddWithValue("@BOOK_MONTH", GlobalFunction.ACC_MONTH)
            sqlcmd.Parameters.AddWithValue("@BOOK_NO", SelectedBook.ToString)
            sqlcmd.Parameters.AddWithValue("@TRANS_NO", TbxTRANS_NO.Text)

            sqlDr = sqlcmd.ExecuteReader

            If sqlDr.Read Then
                ' In mode "A" an existing number is rejected and focus returns to the box. The
                ' early exit skips loading, so the form stays cleared.
                If FormMode = "A" Then
                    MsgBox("หมายเลข " & Label1.Text & " นี้ ถูกใช้แล้ว")
                    TbxTRANS_NO.Focus()
                    Exit Sub
                Else
                    ' In other modes the stored number replaces what was typed, so later saves and
                    ' LoadTable use the value as the database holds it.
                    TbxTRANS_NO.Text = sqlDr.Item("TRANS_NO").ToString
                End If


                TbxBOOK_DATE.Text = sqlDr.Item("BOOK_DATE").ToString
                TbxREF1.Text = sqlDr.Item("REF1").ToString
                ' REF2 is shown as dd/MM/yyyy, the same layout as the mask built in GL02A_Load. A
                ' null REF2 leaves the box empty.
                If IsDBNull(sqlDr.Item("REF2")) Then TbxREF2.Text = "" Else TbxREF2.Text = DateTime.Parse(sqlDr.Item("REF2")).ToString("dd/MM/yyyy")
                TbxDESC1.Text = sqlDr.Item("DESC1").ToString
                TbxDESC2.Text = sqlDr.Item("DESC2").ToString
                TbxDESC3.Text = sqlDr.Item("DESC3").ToString
                flgFound = True

            Else
                ' No header was found. In mode "A" this is a new, valid number, and it is
                ' uppercased. In other modes a message is shown and focus returns to the box.
                If FormMode = "A" Then
                    TbxTRANS_NO.Text = TbxTRANS_NO.Text.ToString.ToUpper
                Else
                    MsgBox("ไม่พบ " & Label1.Text & " นี้")
                    TbxTRANS_NO.Focus()
                End If
            End If

        Catch myerror As Exception
            MsgBox(myerror.Message())
        Finally
            sqlconn.Close()
        End Try
        ' Rows and totals are loaded only after the reader's connection is closed, and only when a
        ' header was found. The order is LoadTable, then SumWeight, then SumDRCR.
        If flgFound Then
            LoadTable(TbxTRANS_NO.Text)
            SumWeight()
            SumDRCR()
            ' Delete is enabled for any found header, but Save is enabled here only in mode "U".
            If FormMode = "U" Then
                BtnSave.Enabled = True
            End If
            BtnDel.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Each account box's Leave handler passes its own row's account, section, name, debit/credit,
    ''' weight and amount boxes to ACNoBoxCheck. All fifteen rows share that one check, and the row
    ''' number is fixed by which controls are passed.
    ''' </summary>
    Private Sub LueACNo1_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo1.Leave
        ACNoBoxCheck(LueACNo1, TbxSec1, TbxAccName1, TbxDRCR1, TbxWeight1, TbxAmount1)
    End Sub
    Private Sub LueACNo2_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo2.Leave
        ACNoBoxCheck(LueACNo2, TbxSec2, TbxAccName2, TbxDRCR2, TbxWeight2, TbxAmount2)
    End Sub
    Private Sub LueACNo3_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo3.Leave
        ACNoBoxCheck(LueACNo3, TbxSec3, TbxAccName3, TbxDRCR3, TbxWeight3, TbxAmount3)
    End Sub
    Private Sub LueACNo4_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo4.Leave
        ACNoBoxCheck(LueACNo4, TbxSec4, TbxAccName4, TbxDRCR4, TbxWeight4, TbxAmount4)
    End Sub
    Private Sub LueACNo5_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo5.Leave
        ACNoBoxCheck(LueACNo5, TbxSec5, TbxAccName5, TbxDRCR5, TbxWeight5, TbxAmount5)
    End Sub
    Private Sub LueACNo6_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo6.Leave
        ACNoBoxCheck(LueACNo6, TbxSec6, TbxAccName6, TbxDRCR6, TbxWeight6, TbxAmount6)
    End Sub
    Private Sub LueACNo7_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo7.Leave
        ACNoBoxCheck(LueACNo7, TbxSec7, TbxAccName7, TbxDRCR7, TbxWeight7, TbxAmount7)
    End Sub
    Private Sub LueACNo8_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo8.Leave
        ACNoBoxCheck(LueACNo8, TbxSec8, TbxAccName8, TbxDRCR8, TbxWeight8, TbxAmount8)
    End Sub
    Private Sub LueACNo9_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo9.Leave
        ACNoBoxCheck(LueACNo9, TbxSec9, TbxAccName9, TbxDRCR9, TbxWeight9, TbxAmount9)
    End Sub
    Private Sub LueACNo10_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo10.Leave
        ACNoBoxCheck(LueACNo10, TbxSec10, TbxAccName10, TbxDRCR10, TbxWeight10, TbxAmount10)
    End Sub
    Private Sub LueACNo11_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo11.Leave
        ACNoBoxCheck(LueACNo11, TbxSec11, TbxAccName11, TbxDRCR11, TbxWeight11, TbxAmount11)
    End Sub
    Private Sub LueACNo12_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo12.Leave
        ACNoBoxCheck(LueACNo12, TbxSec12, TbxAccName12, TbxDRCR12, TbxWeight12, TbxAmount12)
    End Sub
    Private Sub LueACNo13_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo13.Leave
        ACNoBoxCheck(LueACNo13, TbxSec13, TbxAccName13, TbxDRCR13, TbxWeight13, TbxAmount13)
    End Sub
    Private Sub LueACNo14_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo14.Leave
        ACNoBoxCheck(LueACNo14, TbxSec14, TbxAccName14, TbxDRCR14, TbxWeight14, TbxAmount14)
    End Sub
    Private Sub LueACNo15_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LueACNo15.Leave
        ACNoBoxCheck(LueACNo15, TbxSec15, TbxAccName15, TbxDRCR15, TbxWeight15, TbxAmount15)
    End Sub

    ''' <summary>
    ''' Each section box's Leave handler passes its row's account box and section box to
    ''' SecBoxCheck. Here, handlers are wired for rows 1 to 5.
    ''' </summary>
    Private Sub TbxSec1_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TbxSec1.Leave
        SecBoxCheck(LueACNo1, TbxSec1)
    End Sub
    Private Sub TbxSec2_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TbxSec2.Leave
        SecBoxCheck(LueACNo2, TbxSec2)
    End Sub
    Private Sub TbxSec3_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TbxSec3.Leave
        SecBoxCheck(LueACNo3, TbxSec3)
    End Sub
    Private Sub TbxSec4_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TbxSec4.Leave
        SecBoxCheck(LueACNo4, TbxSec4)
    End Sub
    Private Sub TbxSec5_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TbxSec5.Leave
        SecBoxCheck(LueACNo5, TbxSec5)
    End Sub


End Class
