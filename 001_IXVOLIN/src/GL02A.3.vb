' Backs a journal-entry form with fifteen fixed item rows, each holding an account, section,
' account name, debit/credit flag, weight and amount. GetLastTransNo and LoadTable read journal
' data for the current branch, accounting year, month and selected book. ACNoBoxCheck and
' SecBoxCheck check what the user types against the chart of accounts and the section table. All
' of them share the form-level sqlconn: each opens it, runs one command and closes it in Finally,
' so two of them cannot run nested on the same connection. Only GetLastTransNo sets its connection
' string; the others expect it to be set already.
Imports System.Data.SqlClient

Partial Public Class GL02A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to an empty entry: the header text, the two totals, all fifteen item rows
    ''' and the total weight. It also sets both total boxes back to a white background.
    ''' </summary>
    Private Sub ClearForm()

        Me.TbxBOOK_DATE.Text = ""
        Me.TbxREF1.Text = ""
        Me.TbxREF2.Text = ""
        Me.TbxDESC1.Text = ""
        Me.TbxDESC2.Text = ""
        Me.TbxDESC3.Text = ""
        ' Numeric editors are cleared through EditValue = Nothing rather than Text, which leaves
        ' them with no value instead of 0. ACNoBoxCheck relies on that empty state when it decides
        ' whether to default a weight to 0.
        Me.TbxTOTAL_DEBIT.EditValue = Nothing
        Me.TbxTOTAL_CREDIT.EditValue = Nothing
        Me.TbxTOTAL_DEBIT.BackColor = System.Drawing.Color.White
        Me.TbxTOTAL_CREDIT.BackColor = System.Drawing.Color.White

        ' Row 1 of fifteen identical rows. Row n always uses the controls ending in n, and
        ' LoadTable fills them by ITEM_NO n, so adding a row needs matching changes in both
        ' methods.
        Me.LueACNo1.Text = ""
        Me.TbxSec1.Text = ""
        Me.TbxAccName1.Text = ""
        Me.TbxDRCR1.Text = ""
        Me.TbxWeight1.EditValue = Nothing
        Me.TbxAmount1.EditValue = Nothing

        Me.LueACNo2.Text = ""
        Me.TbxSec2.Text = ""
        Me.TbxAccName2.Text = ""
        Me.TbxDRCR2.Text = ""
        Me.TbxWeight2.EditValue = Nothing
        Me.TbxAmount2.EditValue = Nothing

        Me.LueACNo3.Text = ""
        Me.TbxSec3.Text = ""
        Me.TbxAccName3.Text = ""
        Me.TbxDRCR3.Text = ""
        Me.TbxWeight3.EditValue = Nothing
        Me.TbxAmount3.EditValue = Nothing

        Me.LueACNo4.Text = ""
        Me.TbxSec4.Text = ""
        Me.TbxAccName4.Text = ""
        Me.TbxDRCR4.Text = ""
        Me.TbxWeight4.EditValue = Nothing
        Me.TbxAmount4.EditValue = Nothing

        Me.LueACNo5.Text = ""
        Me.TbxSec5.Text = ""
        Me.TbxAccName5.Text = ""
        Me.TbxDRCR5.Text = ""
        Me.TbxWeight5.EditValue = Nothing
        Me.TbxAmount5.EditValue = Nothing

        Me.LueACNo6.Text = ""
        Me.TbxSec6.Text = ""
        Me.TbxAccName6.Text = ""
        Me.TbxDRCR6.Text = ""
        Me.TbxWeight6.EditValue = Nothing
        Me.TbxAmount6.EditValue = Nothing

        Me.LueACNo7.Text = ""
        Me.TbxSec7.Text = ""
        Me.TbxAccName7.Text = ""
        Me.TbxDRCR7.Text = ""
        Me.TbxWeight7.EditValue = Nothing
        Me.TbxAmount7.EditValue = Nothing

        Me.LueACNo8.Text = ""
        Me.TbxSec8.Text = ""
        Me.TbxAccName8.Text = ""
        Me.TbxDRCR8.Text = ""
        Me.TbxWeight8.EditValue = Nothing
        Me.TbxAmount8.EditValue = Nothing

        Me.LueACNo9.Text = ""
        Me.TbxSec9.Text = ""
        Me.TbxAccName9.Text = ""
        Me.TbxDRCR9.Text = ""
        Me.TbxWeight9.EditValue = Nothing
        Me.TbxAmount9.EditValue = Nothing

        Me.LueACNo10.Text = ""
        Me.TbxSec10.Text = ""
        Me.TbxAccName10.Text = ""
        Me.TbxDRCR10.Text = ""
        Me.TbxWeight10.EditValue = Nothing
        Me.TbxAmount10.EditValue = Nothing

        Me.LueACNo11.Text = ""
        Me.TbxSec11.Text = ""
        Me.TbxAccName11.Text = ""
        Me.TbxDRCR11.Text = ""
        Me.TbxWeight11.EditValue = Nothing
        Me.TbxAmount11.EditValue = Nothing

        Me.LueACNo12.Text = ""
        Me.TbxSec12.Text = ""
        Me.TbxAccName12.Text = ""
        Me.TbxDRCR12.Text = ""
        Me.TbxWeight12.EditValue = Nothing
        Me.TbxAmount12.EditValue = Nothing

        Me.LueACNo13.Text = ""
        Me.TbxSec13.Text = ""
        Me.TbxAccName13.Text = ""
        Me.TbxDRCR13.Text = ""
        Me.TbxWeight13.EditValue = Nothing
        Me.TbxAmount13.EditValue = Nothing

        Me.LueACNo14.Text = ""
        Me.TbxSec14.Text = ""
        Me.TbxAccName14.Text = ""
        Me.TbxDRCR14.Text = ""
        Me.TbxWeight14.EditValue = Nothing
        Me.TbxAmount14.EditValue = Nothing

        Me.LueACNo15.Text = ""
        Me.TbxSec15.Text = ""
        Me.TbxAccName15.Text = ""
        Me.TbxDRCR15.Text = ""
        Me.TbxWeight15.EditValue = Nothing
        Me.TbxAmount15.EditValue = Nothing

        Me.TbxTotalWeight.EditValue = Nothing

        ' Save is disabled only in mode "U" and keeps its current state in every other mode, while
        ' Delete is disabled in all modes.
        If FormMode = "U" Then : BtnSave.Enabled = False : End If
        BtnDel.Enabled = False

    End Sub

    ''' <summary>
    ''' Puts the highest TRANS_NO for the current branch, year, month and book into
    ''' TbxTRANS_NO_LAST. If the book has no transactions yet, the text box keeps whatever it
    ''' already showed.
    ''' </summary>
    Private Sub GetLastTransNo()

        Dim conn As SqlClient.SqlCommand
        ' The connection string is assigned only here. The other methods open sqlconn directly, so
        ' they depend on it having been set before they run.
        sqlconn.ConnectionString = GetSqlConnString()
        Dim sqlStr As String

        Try
            sqlconn.Open()
            conn = sqlconn.CreateCommand

            ' Sorting descending and taking TOP 1 returns only the largest number. For example,
            ' with transactions 5, 6 and 7 in the period, "7" is shown.
            sqlStr = " select top 1 TRANS_NO" _
                    & " from GL_JOURNAL_HEADER " _
                    & " where BRANCH_CODE = @BRANCH_CODE and BOOK_YEAR = @BOOK_YEAR   " _
                    & " and BOOK_MONTH = @BOOK_MONTH and BOOK_NO = @BOOK_NO  order by TRANS_NO desc "

            conn.CommandText = sqlStr

            conn.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
            ' Year and month are passed as their own values here, but as strings in LoadTable.
            ' AddWithValue infers the SQL parameter type from the .NET value it is given.
            conn.Parameters.AddWithValue("@BOOK_YEAR", ACC_YEAR)
            conn.Parameters.AddWithValue("@BOOK_MONTH", ACC_MONTH)
            conn.Parameters.AddWithValue("@BOOK_NO", SelectedBook.ToString)

                ' The reader is not closed on its own. It is released when sqlconn.Close runs in
                ' Finally.
                Dim dtr As SqlDataReader = conn.ExecuteReader()
                If (dtr.Read()) Then
                    TbxTRANS_NO_LAST.Text = dtr("TRANS_NO").ToString
                End If

        Catch ex As Exception
            ' Any database error is shown to the user and the method ends. Finally still closes
            ' the connection.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the item rows of one transaction. An empty TransNo returns at once without touching
    ''' the database. Rows are not cleared first, so any row number missing from the result keeps
    ''' its old contents; the caller must clear the form beforehand if that matters.
    ''' </summary>
    Private Sub LoadTable(ByVal TransNo As String)

        If TransNo = "" Then : Exit Sub : End If

        Dim conn As SqlClient.SqlCommand
        Dim sqlStr As String

        Try
            sqlconn.Open()
            conn = sqlconn.CreateCommand

            ' The inner join on both account number and year means an item whose account has no
            ' GL_CHART entry for BOOK_YEAR is not returned at all, and its row stays unfilled.
            sqlStr = " select I.ITEM_NO, I.ACC_NO, C.ACC_NAME_ENG, I.SECT_NO, I.DEBIT_CREDIT, I.WEIGHT, I.AMOUNT " _
                    & "  from GL_JOURNAL_ITEM I ,GL_CHART C  " _
                    & " where I.ACC_NO = C.ACC_NO" _
                    & "  and I.BOOK_YEAR = C.ACC_YEAR" _
                    & "  and I.BRANCH_CODE = @BRANCH_CODE" _
                    & "  and I.TRANS_NO = @TRANS_NO " _
                    & "  and I.BOOK_YEAR = @BOOK_YEAR" _
                    & "  and I.BOOK_MONTH = @BOOK_MONTH" _
                    & "  and I.BOOK_NO = @BOOK_NO " _
                    & " order by I.TRANS_NO, I.ITEM_NO "


            conn.CommandText = sqlStr

            conn.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
            conn.Parameters.AddWithValue("@TRANS_NO", TransNo)

            conn.Parameters.AddWithValue("@BOOK_YEAR", ACC_YEAR.ToString)
            conn.Parameters.AddWithValue("@BOOK_MONTH", ACC_MONTH.ToString)
            conn.Parameters.AddWithValue("@BOOK_NO", SelectedBook.ToString)

            Dim dtr As SqlDataReader = conn.ExecuteReader()
            While (dtr.Read())
                ' ITEM_NO is matched as text against "1" to "15". Any other value, such as "16",
                ' matches no case and that item is silently skipped.
                Select Case dtr("ITEM_NO").ToString
                    Case "1"
                        LueACNo1.Text = dtr("ACC_NO").ToString
                        TbxAccName1.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec1.Text = dtr("SECT_NO").ToString
                        TbxDRCR1.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight1.EditValue = dtr("WEIGHT")
                        TbxAmount1.EditValue = dtr("AMOUNT")
                    Case "2"
                        LueACNo2.Text = dtr("ACC_NO").ToString
                        TbxAccName2.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec2.Text = dtr("SECT_NO").ToString
                        TbxDRCR2.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight2.EditValue = dtr("WEIGHT")
                        TbxAmount2.EditValue = dtr("AMOUNT")
                    Case "3"
                        LueACNo3.Text = dtr("ACC_NO").ToString
                        TbxAccName3.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec3.Text = dtr("SECT_NO").ToString
                        TbxDRCR3.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight3.EditValue = dtr("WEIGHT")
                        TbxAmount3.EditValue = dtr("AMOUNT")
                    Case "4"
                        LueACNo4.Text = dtr("ACC_NO").ToString
                        TbxAccName4.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec4.Text = dtr("SECT_NO").ToString
                        TbxDRCR4.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight4.EditValue = dtr("WEIGHT")
                        TbxAmount4.EditValue = dtr("AMOUNT")
                    Case "5"
                        LueACNo5.Text = dtr("ACC_NO").ToString
                        TbxAccName5.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec5.Text = dtr("SECT_NO").ToString
                        TbxDRCR5.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight5.EditValue = dtr("WEIGHT")
                        TbxAmount5.EditValue = dtr("AMOUNT")
                    Case "6"
                        LueACNo6.Text = dtr("ACC_NO").ToString
                        TbxAccName6.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec6.Text = dtr("SECT_NO").ToString
                        TbxDRCR6.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight6.EditValue = dtr("WEIGHT")
                        TbxAmount6.EditValue = dtr("AMOUNT")
                    Case "7"
                        LueACNo7.Text = dtr("ACC_NO").ToString
                        TbxAccName7.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec7.Text = dtr("SECT_NO").ToString
                        TbxDRCR7.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight7.EditValue = dtr("WEIGHT")
                        TbxAmount7.EditValue = dtr("AMOUNT")
                    Case "8"
                        LueACNo8.Text = dtr("ACC_NO").ToString
                        TbxAccName8.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec8.Text = dtr("SECT_NO").ToString
                        TbxDRCR8.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight8.EditValue = dtr("WEIGHT")
                        TbxAmount8.EditValue = dtr("AMOUNT")
                    Case "9"
                        LueACNo9.Text = dtr("ACC_NO").ToString
                        TbxAccName9.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec9.Text = dtr("SECT_NO").ToString
                        TbxDRCR9.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight9.EditValue = dtr("WEIGHT")
                        TbxAmount9.EditValue = dtr("AMOUNT")
                    Case "10"
                        LueACNo10.Text = dtr("ACC_NO").ToString
                        TbxAccName10.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec10.Text = dtr("SECT_NO").ToString
                        TbxDRCR10.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight10.EditValue = dtr("WEIGHT")
                        TbxAmount10.EditValue = dtr("AMOUNT")
                    Case "11"
                        LueACNo11.Text = dtr("ACC_NO").ToString
                        TbxAccName11.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec11.Text = dtr("SECT_NO").ToString
                        TbxDRCR11.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight11.EditValue = dtr("WEIGHT")
                        TbxAmount11.EditValue = dtr("AMOUNT")
                    Case "12"
                        LueACNo12.Text = dtr("ACC_NO").ToString
                        TbxAccName12.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec12.Text = dtr("SECT_NO").ToString
                        TbxDRCR12.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight12.EditValue = dtr("WEIGHT")
                        TbxAmount12.EditValue = dtr("AMOUNT")
                    Case "13"
                        LueACNo13.Text = dtr("ACC_NO").ToString
                        TbxAccName13.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec13.Text = dtr("SECT_NO").ToString
                        TbxDRCR13.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight13.EditValue = dtr("WEIGHT")
                        TbxAmount13.EditValue = dtr("AMOUNT")
                    Case "14"
                        LueACNo14.Text = dtr("ACC_NO").ToString
                        TbxAccName14.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec14.Text = dtr("SECT_NO").ToString
                        TbxDRCR14.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight14.EditValue = dtr("WEIGHT")
                        TbxAmount14.EditValue = dtr("AMOUNT")
                    Case "15"
                        LueACNo15.Text = dtr("ACC_NO").ToString
                        TbxAccName15.Text = dtr("ACC_NAME_ENG").ToString
                        TbxSec15.Text = dtr("SECT_NO").ToString
                        TbxDRCR15.Text = dtr("DEBIT_CREDIT").ToString
                        TbxWeight15.EditValue = dtr("WEIGHT")
                        TbxAmount15.EditValue = dtr("AMOUNT")
                End Select
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Validates one row's account number and fills in its details. It takes the row's six editors
    ''' as parameters, so one routine serves every row. An empty account clears the rest of the row
    ''' and recomputes the totals without querying. Otherwise the account is looked up in GL_CHART
    ''' for ACC_YEAR.
    ''' </summary>
    Private Sub ACNoBoxCheck(ByVal ACNoBox As TextBoxWithSearch, ByVal SecBox As DevExpress.XtraEditors.TextEdit, ByVal AccNameBox As DevExpress.XtraEditors.TextEdit, ByVal DRCRBox As DevExpress.XtraEditors.TextEdit, ByVal WeightBox As DevExpress.XtraEditors.TextEdit, ByVal AmountBox As DevExpress.XtraEditors.TextEdit)

        If ACNoBox.Text = "" Then
            SecBox.Text = ""
            AccNameBox.Text = ""
            DRCRBox.Text = ""
            WeightBox.EditValue = Nothing
            AmountBox.EditValue = Nothing
            SumWeight()
            SumDRCR()
            Exit Sub
        End If

        Dim conn As SqlClient.SqlCommand
        Dim sqlStr As String

        Try
            sqlconn.Open()
            conn = sqlconn.CreateCommand

            ' Filtering on ACC_YEAR means an account number that exists only in another year's
            ' chart counts as not found.
            sqlStr = "select ACC_NO, ACC_TYPE, ACC_NAME_ENG from GL_CHART where ACC_NO = @ACC_NO and ACC_YEAR = @ACC_YEAR"
            conn.CommandText = sqlStr
            conn.Parameters.AddWithValue("@ACC_NO", ACNoBox.Text)
            conn.Parameters.AddWithValue("@ACC_YEAR", ACC_YEAR)

            Dim dtr As SqlDataReader = conn.ExecuteReader()
                If (dtr.Read()) Then
                    ' The name is filled in as soon as the account is found, even when the type
                    ' check just below rejects it.
                    AccNameBox.Text = dtr("ACC_NAME_ENG")
                    ' Only ACC_TYPE "0" is accepted. Any other type shows a message and returns
                    ' focus to the account box, and it leaves section and weight untouched.
                    If dtr("ACC_TYPE").ToString <> "0" Then
                        MsgBox("Invalid A/C No.")
                        ACNoBox.Focus()
                    Else
                        ' The section is reset to "00" each time a valid account is checked,
                        ' overwriting any earlier entry. For accounts from 433000 to 439999
                        ' SecBoxCheck rejects "00", so the user must then change it.
                        SecBox.Text = "00"

                        ' The weight defaults to 0 only when it is empty, so a weight already
                        ' entered survives re-checking the account.
                        If WeightBox.EditValue = Nothing Then : WeightBox.EditValue = 0 : End If
                    End If
                Else
                    ' The message says this A/C No. was not found. Focus goes back to the account
                    ' box.
                    MsgBox("ไม่พบ A/C No. นี้")
                    ACNoBox.Focus()
                End If


            ' The totals are recomputed whether or not the account was found. Only an exception
            ' skips this step.
            SumWeight()
            SumDRCR()

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Checks a row's section code. An empty section is accepted without a query. The code must
    ''' exist in GL_SECTION, and it must then fit the account. Accounts from 433000 to 439999
    ''' inclusive need a section other than "00", and every other account needs exactly "00". For
    ''' example, account 435100 with "00" is rejected, and account 120000 with "05" is rejected.
    ''' </summary>
    Private Sub SecBoxCheck(ByVal ACNoBox As TextBoxWithSearch, ByVal SecBox As DevExpress.XtraEditors.TextEdit)

        If SecBox.Text = "" Then : Exit Sub : End If

        Dim conn As SqlClient.SqlCommand
        Dim sqlStr As String

        Try
            sqlconn.Open()
            conn = sqlconn.CreateCommand

            sqlStr = "select SECT_NO from GL_SECTION where SECT_NO = @SECT_NO"
            conn.CommandText = sqlStr
            conn.Parameters.AddWithValue("@SECT_NO", SecBox.Text)

            Dim dtr As SqlDataReader = conn.ExecuteReader()
            If (dtr.Read()) Then
                ' Val reads the leading number of the account text. An account with no numeric
                ' start gives 0, which falls outside the range and therefore requires "00".
                If ((Val(ACNoBox.Text) >= 433000) And (Val(ACNoBox.Text) <= 439999)) Then
                    If SecBox.Text = "00" Then
                        ' The message says the section must not be "00". Focus returns to the
                        ' section box so it can be corrected.
                        MsgBox("Section ต้องไม่เท่ากับ ""00""")
                        SecBox.Focus()
                    End If
                Else
                    If SecBox.Text <> "00" Then
                        ' The message says the section must be "00".
                        MsgBox("Section ต้องเท่ากับ ""00""")
                        SecBox.Focus()
                    End If
                End If
                ' Exit Sub inside Try still runs Finally, so the connection is closed on every
                ' path.
                Exit Sub
            Else
                ' The message says this section was not found.
                MsgBox("ไม่พบ Section นี้")
                SecBox.Focus()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

    End Sub

End Class
