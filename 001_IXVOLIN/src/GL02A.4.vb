' Computes running totals for a journal entry form with fifteen rows of weight, amount and
' debit/credit fields, and checks the form before a save. SumWeight and SumDRCR write their sums
' into the total fields. ValidatedSave runs its checks in a fixed order and stops at the first
' failure, showing a message and usually focusing the field at fault. It calls IsLocked and, in
' add mode, IsExist, and both open and close the shared sqlconn, so that connection must be closed
' when they are called. The balance check reads the totals SumDRCR last wrote, so SumDRCR must run
' after the amounts change.
Imports System.Data.SqlClient
Partial Public Class GL02A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds the EditValue of all fifteen weight fields into a Decimal, relying on implicit
    ''' conversion from Object; for example, weights 2.5 and 1.5 with the rest zero give a total of
    ''' 4.0.
    ''' </summary>
    Private Sub SumWeight()
        Dim Sum As Decimal
        Sum = 0
        Sum += TbxWeight1.EditValue
        Sum += TbxWeight2.EditValue
        Sum += TbxWeight3.EditValue
        Sum += TbxWeight4.EditValue
        Sum += TbxWeight5.EditValue
        Sum += TbxWeight6.EditValue
        Sum += TbxWeight7.EditValue
        Sum += TbxWeight8.EditValue
        Sum += TbxWeight9.EditValue
        Sum += TbxWeight10.EditValue
        Sum += TbxWeight11.EditValue
        Sum += TbxWeight12.EditValue
        Sum += TbxWeight13.EditValue
        Sum += TbxWeight14.EditValue
        Sum += TbxWeight15.EditValue
        TbxTotalWeight.EditValue = Sum
    End Sub

    ''' <summary>
    ''' A row counts as a debit when its DRCR text is "1" and as a credit when it is "2". Any other
    ''' text, including empty, leaves the row out of both totals. For example, row 1 with code 1 and
    ''' amount 100, and rows 2 and 3 with code 2 and amounts 60 and 40, give debit 100 and credit
    ''' 100, so both totals turn white.
    ''' </summary>
    Private Sub SumDRCR()
        Dim TotalCredit As Decimal
        Dim TotalDebit As Decimal
        TotalDebit = 0
        TotalCredit = 0
        ' IIf evaluates both branches, so each amount is read even when its row is not a debit.
        TotalDebit += IIf(TbxDRCR1.Text = "1", TbxAmount1.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR2.Text = "1", TbxAmount2.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR3.Text = "1", TbxAmount3.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR4.Text = "1", TbxAmount4.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR5.Text = "1", TbxAmount5.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR6.Text = "1", TbxAmount6.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR7.Text = "1", TbxAmount7.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR8.Text = "1", TbxAmount8.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR9.Text = "1", TbxAmount9.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR10.Text = "1", TbxAmount10.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR11.Text = "1", TbxAmount11.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR12.Text = "1", TbxAmount12.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR13.Text = "1", TbxAmount13.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR14.Text = "1", TbxAmount14.EditValue, 0.0)
        TotalDebit += IIf(TbxDRCR15.Text = "1", TbxAmount15.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR1.Text = "2", TbxAmount1.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR2.Text = "2", TbxAmount2.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR3.Text = "2", TbxAmount3.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR4.Text = "2", TbxAmount4.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR5.Text = "2", TbxAmount5.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR6.Text = "2", TbxAmount6.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR7.Text = "2", TbxAmount7.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR8.Text = "2", TbxAmount8.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR9.Text = "2", TbxAmount9.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR10.Text = "2", TbxAmount10.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR11.Text = "2", TbxAmount11.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR12.Text = "2", TbxAmount12.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR13.Text = "2", TbxAmount13.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR14.Text = "2", TbxAmount14.EditValue, 0.0)
        TotalCredit += IIf(TbxDRCR15.Text = "2", TbxAmount15.EditValue, 0.0)
        TbxTOTAL_DEBIT.EditValue = TotalDebit
        TbxTOTAL_CREDIT.EditValue = TotalCredit

        ' The colour only flags an imbalance; ValidatedSave is where the balance is enforced.
        If TotalDebit <> TotalCredit Then
            TbxTOTAL_DEBIT.BackColor = Color.MistyRose
            TbxTOTAL_CREDIT.BackColor = Color.MistyRose
        Else
            TbxTOTAL_DEBIT.BackColor = Color.White
            TbxTOTAL_CREDIT.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a header row already has the same branch, year, month, book and
    ''' transaction number. On any exception it shows the message and returns False.
    ''' </summary>
    Private Function IsExist() As Boolean
        Dim Rtn As Boolean = False
        Dim Sql As SqlCommand
        Dim Rd As SqlDataReader
        Try
            ' Open fails if the shared connection is already open, and the Finally block closes it
            ' whether or not the query succeeds.
            sqlconn.Open()
            Sql = sqlconn.CreateCommand
            ' Only the presence of a row is used; the selected columns are never read.
            Sql.CommandText = " select TRANS_NO,BOOK_DATE,REF1,REF2,DESC1,DESC2,DESC3 from GL_JOURNAL_HEADER " & _
                              "  where BRANCH_CODE = @BRANCH_CODE and BOOK_YEAR = @BOOK_YEAR " & _
                              "    and BOOK_MONTH = @BOOK_MONTH and BOOK_NO = @BOOK_NO " & _
                              "    and TRANS_NO = @TRANS_NO "
            Sql.Parameters.AddWithValue("@BRANCH_CODE", CF_ACC_BRANCH_CODE.ToString)
            Sql.Parameters.AddWithValue("@BOOK_YEAR", ACC_YEAR)
            Sql.Parameters.AddWithValue("@BOOK_MONTH", ACC_MONTH)
            Sql.Parameters.AddWithValue("@BOOK_NO", SelectedBook.ToString)
            Sql.Parameters.AddWithValue("@TRANS_NO", TbxTRANS_NO.Text)
            Rd = Sql.ExecuteReader
            If Rd.Read Then
                Rtn = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
        Return Rtn
    End Function

    ''' <summary>
    ''' Returns True only when the database function returns "Y" for the accounting year and month.
    ''' Any other value, no row, or an exception gives False.
    ''' </summary>
    Private Function IsLocked(ByVal Year As String, _
                              ByVal Month As String) As Boolean
        Dim Rtn As Boolean = False
        Dim Sql As SqlCommand
        Dim Rd As SqlDataReader
        Try
            sqlconn.Open()
            Sql = sqlconn.CreateCommand
            ' The alias Locked is the column name that the reader looks up below.
            Sql.CommandText = "select dbo.IS_YEARMONTH_LOCKED_GL(@BOOK_YEAR,@BOOK_MONTH) Locked"
            Sql.Parameters.AddWithValue("@BOOK_YEAR", ACC_YEAR)
            Sql.Parameters.AddWithValue("@BOOK_MONTH", ACC_MONTH)
            Rd = Sql.ExecuteReader
            If Rd.Read Then
                If Rd.Item("Locked").ToString = "Y" Then Rtn = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
        Return Rtn
    End Function

    ''' <summary>
    ''' Returns False at the first failed check: locked period, missing transaction number, day or
    ''' REF1, duplicate in add mode, day out of range, bad REF2, no account rows, or unbalanced
    ''' totals.
    ''' </summary>
    Private Function ValidatedSave() As Boolean
        Dim Success As Boolean = False
        If IsLocked(ACC_YEAR, ACC_MONTH) Then
            MsgBox("บัญชีเดือน/ปี นี้ถูก Lock แล้ว")
            Return Success
        End If
        If TbxTRANS_NO.Text = "" Then
            MsgBox("กรุณากรอก " & Label1.Text & " ก่อนสั่งบันทึก")
            TbxTRANS_NO.Focus()
            Return Success
        End If

        If TbxBOOK_DATE.Text = "" Then
            MsgBox("กรุณากรอก วัน ก่อนสั่งบันทึก")
            TbxBOOK_DATE.Focus()
            Return Success
        End If
        If TbxREF1.Text = "" Then
            MsgBox("กรุณากรอก " & Label2.Text & " ก่อนสั่งบันทึก")
            TbxREF1.Focus()
            Return Success
        End If

        ' The duplicate lookup runs only in mode "A", so in other modes an existing transaction
        ' number is not rejected.
        If FormMode = "A" Then
            If IsExist() Then
                MsgBox("กรอกข้อมูลซ้ำ")
                TbxTRANS_NO.Focus()
                Return Success
            End If
        End If

        ' Val takes the leading number, so an empty or non-numeric day counts as 0 and is rejected. The
        ' limit follows the accounting month, e.g. month 2 of a non-leap year allows up to 28.
        If Val(TbxBOOK_DATE.Text) < 1 Or Val(TbxBOOK_DATE.Text) > Date.DaysInMonth(ACC_YEAR, ACC_MONTH) Then
            MsgBox("กรุณากรอกวันให้ถูกต้อง")
            TbxBOOK_DATE.Focus()
            Return Success
        End If

        ' A blank or whitespace-only REF2 skips this check. For example, with accounting month 3,
        ' the text after the two day digits must be "/03/" followed by the year.
        If TbxREF2.Text.Trim <> "" Then
            ' REF2 is read as a two-digit day followed by "/MM/yyyy" of the accounting period.
            ' The value is rejected when it is too short, when the day is out of range, or when
            ' the suffix differs from the period.
            If TbxREF2.Text.Length < 2 OrElse _
                Val(TbxREF2.Text.Substring(0, 2)) < 1 OrElse _
                Val(TbxREF2.Text.Substring(0, 2)) > Date.DaysInMonth(ACC_YEAR, ACC_MONTH) OrElse _
                TbxREF2.Text.Substring(2, TbxREF2.Text.Length - 2) <> ("/" & ACC_MONTH.ToString("00") & "/" & ACC_YEAR.ToString) Then
                MsgBox("กรุณากรอกวันที่ให้ถูกต้อง")
                TbxREF2.Focus()
                Return Success
            End If
        End If

        ' The row check uses And rather than AndAlso, so all fifteen Text values are read, and it
        ' fails only when every account field is empty.
        If LueACNo1.Text = "" And LueACNo2.Text = "" And LueACNo3.Text = "" And LueACNo4.Text = "" And _
            LueACNo5.Text = "" And LueACNo6.Text = "" And LueACNo7.Text = "" And LueACNo8.Text = "" And _
            LueACNo9.Text = "" And LueACNo10.Text = "" And LueACNo11.Text = "" And LueACNo12.Text = "" And _
            LueACNo13.Text = "" And LueACNo14.Text = "" And LueACNo15.Text = "" Then
            MsgBox("กรุณากรอกข้อมูลอย่างน้อย 1 แถว")
            LueACNo1.Focus()
            Return Success
        End If
        ' Both sides are the Object values SumDRCR wrote, so rows whose codes are neither "1" nor
        ' "2" do not affect this check, and two zero totals pass it.
        If TbxTOTAL_DEBIT.EditValue <> TbxTOTAL_CREDIT.EditValue Then
            MsgBox("ผลลัพธ์ TOTAL DEBIT กับ TOTAL CREDIT ต้องเท่ากันเสมอ")
            Return Success
        End If

        ' Reached only when every earlier check has passed.
        Return True
    End Function

End Class
