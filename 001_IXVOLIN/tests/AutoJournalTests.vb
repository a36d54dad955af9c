Imports System.Globalization
Imports IXVOLIN

''' <summary>
''' The automatic journals (GL02D, GL02E, GL02F, GL02EV): source rows as the larger program leaves
''' them, the mappings as GL10 / GL08 keep them, then the form's buttons; the vouchers the procedures
''' make are read back from GL_JOURNAL_HEADER / GL_JOURNAL_ITEM.
''' </summary>
Public Class AutoJournalTests
    ''' <summary>
    ''' Sets the working period in GlobalFunction that the screens process. Each test sets it before
    ''' Ui.Run opens its screen.
    ''' </summary>
    Private Shared Sub Period(ByVal year As Integer, ByVal month As Integer)
        GlobalFunction.ACC_YEAR = year
        GlobalFunction.ACC_MONTH = month
    End Sub

    ''' <summary>Empties the year's rows of the tables the jobs read and write, and sets its chart.</summary>
    Private Shared Sub Fresh(ByVal year As Integer, ByVal ParamArray accounts() As String)
        ' ClearYear runs first. Then each list entry is joined into "DELETE FROM <table> WHERE
        ' <year column> = @p0", so each entry carries its own year column: YEAR for
        ' PS_PURCHASE_MAPPING, BOOK_YEAR for GL_INVENTORY_EV and ACC_YEAR for the rest.
        Db.ClearYear(year)
        For Each t In New String() {"GL_SALES_JOURNAL_HISTORY WHERE ACC_YEAR", "SL_SALES_SUMMARY WHERE ACC_YEAR",
                                    "SL_DEBIT_CREDIT_NOTE WHERE ACC_YEAR", "PS_PURCHASE_SUMMARY WHERE ACC_YEAR",
                                    "IV_INVENTORY_VALUE WHERE ACC_YEAR", "GL_INVENTORY_EV WHERE BOOK_YEAR",
                                    "GL_SALES_JOURNAL_MAPPING WHERE ACC_YEAR", "PS_PURCHASE_MAPPING WHERE YEAR"}
            Db.Exec("DELETE FROM " & t & " = @p0", year)
        Next
        ' Each account becomes a posting line (type '0') named "A/C " plus its number, which is
        ' the name GL02EV later shows as "A/C 14001". An account left out here shows with an empty
        ' name.
        For Each a In accounts
            Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_ENG, ACC_TYPE) VALUES (@p0, @p1, @p2, '0')", year, a, "A/C " & a)
        Next
    End Sub

    Private Shared Sub Customer(ByVal code As String, ByVal year As Integer, ByVal receivable As String)
        ' Fresh does not clear CS_CUSTOMER, so the customer is deleted by code first and the
        ' insert does not meet a row left from an earlier run.
        Db.Exec("DELETE FROM CS_CUSTOMER WHERE CUST_CODE = @p0", code)
        Db.Exec("INSERT INTO CS_CUSTOMER (CUST_CODE, CUST_NAME) VALUES (@p0, @p1)", code, "Customer " & code)
        ' Nothing leaves the customer without a GL_SALES_JOURNAL_MAPPING row for the year; the
        ' roll-back test uses this to make GL02D fail on TCD4.
        If receivable IsNot Nothing Then
            Db.Exec("INSERT INTO GL_SALES_JOURNAL_MAPPING (CUST_CODE, ACC_YEAR, ITEM_NO, CONSIGN_OWNSTOCK, MAT_ABV, ACC_RECEIVABLE_NO, ACC_REVENUE_NO, REMARK, USER_ID, UPDATE_DATE) " &
                    "VALUES (@p0, @p1, '1', 'CON', 'OT', @p2, NULL, NULL, 'T', getdate())", code, year, receivable)
        End If
    End Sub

    Private Shared Function Items(ByVal year As Integer, ByVal book As Integer) As String()
        ' Each row is its columns joined by a space in SELECT order. For example, "TCS007 TCD1 31
        ' 1 13001 1 0.00 1200.00" is TRANS_NO, REF1, BOOK_DATE (the day), ITEM_NO, ACC_NO,
        ' DEBIT_CREDIT (1 debit, 2 credit), WEIGHT, AMOUNT. Only branch M is read, and ordering by
        ' TRANS_NO then ITEM_NO keeps the expected arrays stable. The book argument picks the
        ' voucher book: these tests read 2 for GL02D, 7 for GL02E and 1 for GL02F.
        Return Db.Rows(" ", "SELECT H.TRANS_NO, H.REF1, H.BOOK_DATE, I.ITEM_NO, I.ACC_NO, I.DEBIT_CREDIT, I.WEIGHT, I.AMOUNT " &
                                "FROM GL_JOURNAL_HEADER H JOIN GL_JOURNAL_ITEM I ON I.BRANCH_CODE = H.BRANCH_CODE AND I.BOOK_YEAR = H.BOOK_YEAR " &
                                "AND I.BOOK_MONTH = H.BOOK_MONTH AND I.BOOK_NO = H.BOOK_NO AND I.TRANS_NO = H.TRANS_NO " &
                                "WHERE H.BRANCH_CODE = 'M' AND H.BOOK_YEAR = @p0 AND H.BOOK_NO = @p1 ORDER BY H.TRANS_NO, I.ITEM_NO", year, book)
    End Function

    <Fact>
    Public Sub GL02D_MakesOneSalesVoucherPerCustomerOfTheRange()
        Db.Use(Db.Main)
        Fresh(2050, "13001", "13002", "41001", "41002")
        Customer("TCD1", 2050, "13001")
        Customer("TCD2", 2050, "13002")
        Customer("TCD3", 2050, "13001")
        ' TCD3 lies outside the TCD1..TCD2 range and TCD2's month-4 row lies outside period 3, so
        ' neither may reach the vouchers or the history.
        Db.Exec("INSERT INTO SL_SALES_SUMMARY (ACC_YEAR, ACC_MONTH, CUST_CODE, ACC_NO, TOTAL_WT, TOTAL_AMT, TOTAL_VAT) VALUES " &
                "(2050, 3, 'TCD1', '41001', 10, 1000, 70), (2050, 3, 'TCD1', '41002', 2.5, 200, 14), " &
                "(2050, 3, 'TCD2', '41001', 1, 50, 3.5), (2050, 4, 'TCD2', '41001', 1, 80, 5.6), (2050, 3, 'TCD3', '41001', 1, 90, 6.3)")
        Period(2050, 3)
        Ui.Reset()
        Dim grid As String() = Nothing
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL02D)(Menu.Main.navGL02D)
                   Try
                       Ui.Type(screen.tbxCustCodeFrom, "TCD1")
                       Ui.Type(screen.tbxCustCodeTo, "TCD2")
                       Ui.Type(screen.tbxPattern, "TCS")
                       ' Pattern TCS with three digits and start 7 numbers the first customer
                       ' TCS007 and the next TCS008, in customer-code order.
                       screen.spinDigit.Value = 3
                       Ui.Type(screen.tbxStartNo, "7")
                       Ui.Click(screen.btnExecute)
                       ' The screen's grid table is read inside Ui.Run before Close, pairing each
                       ' customer with the voucher number it was given.
                       grid = screen.journalTable.Rows.Cast(Of DataRow)().Select(Function(r) r("CUST_CODE").ToString() & " " & r("TRANS_NO").ToString()).ToArray()
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(New String() {"ประมวลผลเสร็จสิ้น"}, Ui.Messages.ToArray())
        ' TCD1 debits its receivable 13001 with 1000 + 200 = 1200 and credits each revenue account
        ' with its own amount and weight. The VAT (70 + 14) stays out of the voucher, and the book
        ' day is 31, the last day of March.
        Assert.Equal(New String() {
            "TCS007 TCD1 31 1 13001 1 0.00 1200.00", "TCS007 TCD1 31 2 41001 2 10.00 1000.00", "TCS007 TCD1 31 3 41002 2 2.50 200.00",
            "TCS008 TCD2 31 1 13002 1 0.00 50.00", "TCS008 TCD2 31 2 41001 2 1.00 50.00"}, Items(2050, 2))
        Assert.Equal(New String() {"TCD1 TCS007", "TCD2 TCS008"}, grid)
        ' One history row per customer keeps the month, the summed weight 10 + 2.5 = 12.50, the
        ' amount, the VAT 70 + 14 = 84.00 and the numbering settings used.
        Assert.Equal(New String() {"3 TCD1 TCS007 12.50 1200.00 84.00 TCS 3 7", "3 TCD2 TCS008 1.00 50.00 3.50 TCS 3 7"},
                     Db.Rows(" ", "SELECT ACC_MONTH, CUST_CODE, TRANS_NO, TOTAL_WT, TOTAL_AMT, TOTAL_VAT, RUNNING_PATTERN, RUNNING_DIGIT, RUNNING_BEGIN " &
                                      "FROM GL_SALES_JOURNAL_HISTORY WHERE ACC_YEAR = 2050 ORDER BY CUST_CODE"))
    End Sub

    <Fact>
    Public Sub GL02D_StopsOnTheFormsChecksAndRollsBackACustomerWithoutMapping()
        Db.Use(Db.Main)
        Fresh(2051, "13001", "41001")
        Customer("TCD1", 2051, "13001")
        ' TCD4 has no receivable mapping, so a run over TCD1..TCD4 must fail on it after TCD1 has
        ' been handled.
        Customer("TCD4", 2051, Nothing)
        Db.Exec("INSERT INTO SL_SALES_SUMMARY (ACC_YEAR, ACC_MONTH, CUST_CODE, ACC_NO, TOTAL_WT, TOTAL_AMT, TOTAL_VAT) VALUES " &
                "(2051, 3, 'TCD1', '41001', 1, 100, 7), (2051, 3, 'TCD4', '41001', 1, 60, 4.2)")
        Period(2051, 3)
        Ui.Reset()
        Dim enabledAfterCheck As Boolean
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL02D)(Menu.Main.navGL02D)
                   Try
                       Ui.Type(screen.tbxCustCodeFrom, "TCD1")
                       Ui.Type(screen.tbxCustCodeTo, "TCD4")
                       ' An unknown code replaces the found one: its name must not stay behind.
                       Ui.Type(screen.tbxCustCodeFrom, "TCZZ")
                       Ui.Type(screen.tbxPattern, "TCS")
                       ' With TCZZ still in the start box, this click gives the second
                       ' unknown-customer message and then the message asking for a start code.
                       Ui.Click(screen.btnExecute)
                       Ui.Type(screen.tbxCustCodeFrom, "TCD1")
                       Ui.Type(screen.tbxCustCodeTo, "TCD4")
                       ' An empty pattern gives the pattern message, the fourth one, before
                       ' anything is posted.
                       Ui.Type(screen.tbxPattern, "")
                       Ui.Click(screen.btnExecute)
                       ' Read after a failed check: the button must still be enabled so the next
                       ' click can run.
                       enabledAfterCheck = screen.btnExecute.Enabled
                       Ui.Type(screen.tbxPattern, "TCS")
                       ' This run reaches TCD4 and stops with a message naming the customer and
                       ' the year whose receivable account is missing.
                       Ui.Click(screen.btnExecute)
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        ' Five messages are expected: two unknown-customer messages, the start-code message, the
        ' pattern message and the failure on TCD4. No completion message follows.
        Assert.Equal(5, Ui.Messages.Count)
        ' The click on Execute leaves the unknown code's box once more.
        Assert.Equal({"ไม่พบ CUSTOMER นี้ ในระบบ", "ไม่พบ CUSTOMER นี้ ในระบบ", "ต้องกรอกข้อมูลรหัสลูกค้าเริ่มต้น.", "ต้องกรอกรูปแบบการสร้างรหัส."}, Ui.Messages.Take(4).ToArray())
        Assert.True(enabledAfterCheck)
        Assert.Contains("ไม่พบบัญชีลูกหนี้ของลูกค้า TCD4 ปี 2051", Ui.Messages(4))
        ' TCD1's voucher, made before TCD4 failed, is rolled back too, so book 2 and the year's
        ' history stay empty.
        Assert.Empty(Items(2051, 2))
        Assert.Equal(0, CInt(Db.Scalar("SELECT count(*) FROM GL_SALES_JOURNAL_HISTORY WHERE ACC_YEAR = 2051")))
    End Sub

    <Fact>
    Public Sub GL02E_MakesOneVoucherPerDebitOrCreditNote()
        Db.Use(Db.Main, "USER1")
        Fresh(2052, "13001", "13002", "41001", "41002")
        Customer("TCE1", 2052, "13001")
        Customer("TCE2", 2052, "13002")
        ' TCN01 is a credit note ('C') and TCN02 a debit note ('D'), both in month 2. TCN03 falls
        ' in month 3 and must be skipped.
        Db.Exec("INSERT INTO SL_DEBIT_CREDIT_NOTE (ACC_YEAR, ACC_MONTH, DOC_NO, DN_CN_FLAG, CUST_CODE, ACC_NO, TOTAL_WT, TOTAL_AMT, TOTAL_VAT) VALUES " &
                "(2052, 2, 'TCN01', 'C', 'TCE1', '41001', 1, 100, 7), (2052, 2, 'TCN02', 'D', 'TCE2', '41002', 0, 30, 2.1), " &
                "(2052, 3, 'TCN03', 'D', 'TCE2', '41002', 0, 99, 0)")
        ' 2052 is a leap year, so February's vouchers carry book day 29.
        Period(2052, 2)
        Ui.Reset()
        Dim grid As Integer
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL02E)(Menu.Main.navGL02E)
                   Try
                       Ui.Type(screen.tbxCustCodeFrom, "TCE1")
                       Ui.Type(screen.tbxCustCodeTo, "TCE2")
                       Ui.Click(screen.btnExecute)
                       grid = screen.journalTable.Rows.Count
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(New String() {"ประมวลผลเสร็จสิ้น"}, Ui.Messages.ToArray())
        ' Each note becomes its own voucher in book 7, numbered by DOC_NO. The debit note debits
        ' the receivable and credits revenue (30 each), the credit note does the reverse (100
        ' each), and VAT stays out.
        Assert.Equal(New String() {
            "TCN01 TCE1 29 1 13001 2 0.00 100.00", "TCN01 TCE1 29 2 41001 1 1.00 100.00",
            "TCN02 TCE2 29 1 13002 1 0.00 30.00", "TCN02 TCE2 29 2 41002 2 0.00 30.00"}, Items(2052, 7))
        Assert.Equal(2, grid)
        ' The history signs amounts by note type: the credit note is stored as -100.00 and -7.00,
        ' the debit note as 30.00 and 2.10.
        Assert.Equal(New String() {"TCE1 TCN01 -100.00 -7.00", "TCE2 TCN02 30.00 2.10"},
                     Db.Rows(" ", "SELECT CUST_CODE, TRANS_NO, TOTAL_AMT, TOTAL_VAT FROM GL_SALES_JOURNAL_HISTORY WHERE ACC_YEAR = 2052 ORDER BY CUST_CODE"))
    End Sub

    ' A server that cannot be reached: GL02D and GL02E open showing the error of the month check and of
    ' the customer list.
    <Fact>
    Public Sub GL02D_GL02E_ShowTheErrorWhenTheServerCannotBeReached()
        Db.Use(Db.Main)
        Ui.Reset()
        Try
            Ui.Run(Sub()
                       ' Both menu links are taken before the data source is changed.
                       Dim links = {Menu.Main.navGL02D, Menu.Main.navGL02E}
                       ' Port 1 on the local host cannot be reached, so each screen shows its
                       ' errors while it opens.
                       Configuration.CFDataSource = "127.0.0.1,1"
                       Menu.Open(Of GL02D)(links(0)).Close()
                       Menu.Open(Of GL02E)(links(1)).Close()
                   End Sub)
        Finally
            ' Db.Use is called again in Finally so the unreachable data source set above does not
            ' carry into later tests.
            Db.Use(Db.Main)
        End Try
        ' Four messages are expected: two per screen, one from the month check and one from the
        ' customer list.
        Assert.Equal(4, Ui.Messages.Count)
    End Sub

    <Fact>
    Public Sub GL02F_ListsAVendorWithoutMappingThenPostsOnceMapped()
        Db.Use(Db.Main, "USER1")
        Fresh(2053, "21001", "21002", "51001", "51002")
        ' Fresh does not clear PS_VENDER, so each vendor is deleted by code and inserted again.
        For Each v In New String() {"TCV1", "TCV2"}
            Db.Exec("DELETE FROM PS_VENDER WHERE VCODE = @p0", v)
            Db.Exec("INSERT INTO PS_VENDER (VCODE, VNAME, CANCEL_FLAG) VALUES (@p0, @p1, NULL)", v, "Vendor " & v)
        Next
        ' Only TCV1 has a payable mapping at first, so TCV2's purchase of 40 must make the check
        ' fail.
        Db.Exec("INSERT INTO PS_PURCHASE_MAPPING (YEAR, ACC_NO, ACC_NAME, VCODE, VNAME) VALUES (2053, '21001', 'A/C 21001', 'TCV1', 'Vendor TCV1')")
        Db.Exec("INSERT INTO PS_PURCHASE_SUMMARY (ACC_YEAR, ACC_MONTH, VCODE, ACC_NO, TOTAL_AMT) VALUES " &
                "(2053, 3, 'TCV1', '51001', 500), (2053, 3, 'TCV1', '51002', 20), (2053, 3, 'TCV2', '51001', 40)")
        Period(2053, 3)
        Ui.Reset()
        Dim problems As String() = Nothing, shown As String() = Nothing
        Dim processAfterProblem, processAfterPost As Boolean
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL02F)(Menu.Main.NavGL02F)
                   Try
                       ' Check fills DataTable1 with the vendors lacking a mapping. TCV2 comes
                       ' back with an empty ACC_NO, hence the trailing space in the expected text.
                       Ui.Click(screen.BtnCheck)
                       problems = screen.DataTable1.Rows.Cast(Of DataRow)().Select(Function(r) r("VCODE").ToString() & " " & r("VNAME").ToString() & " " & r("ACC_NO").ToString()).ToArray()
                       ' Pump lets the grid bind first, so "shown" compares what the user sees
                       ' (visible rows and cells only, no new-row line) with the table.
                       Ui.Pump()
                       shown = screen.GridControl1.Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible AndAlso Not r.IsNewRow) _
                           .Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell)().Where(Function(c) c.Visible).Select(Function(c) c.FormattedValue))).ToArray()
                       ' Process must stay disabled while the check reports a problem.
                       processAfterProblem = screen.BtnProcess.Enabled
                       ' TCV2 is mapped to 21002 while the screen is open, so the second Check
                       ' must pass and let Process run.
                       Db.Exec("INSERT INTO PS_PURCHASE_MAPPING (YEAR, ACC_NO, ACC_NAME, VCODE, VNAME) VALUES (2053, '21002', 'A/C 21002', 'TCV2', 'Vendor TCV2')")
                       Ui.Click(screen.BtnCheck)
                       Ui.Click(screen.BtnProcess)
                       ' Process is read after posting and must be disabled again.
                       processAfterPost = screen.BtnProcess.Enabled
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(New String() {"TCV2 Vendor TCV2 "}, problems)
        Assert.Equal(New String() {"TCV2 Vendor TCV2 "}, shown)
        Assert.False(processAfterProblem)
        Assert.Equal(New String() {"ข้อมูลไม่ถูกต้อง ไม่สามารถประมวลผลได้", "ข้อมูลถูกต้อง สามารถประมวลผลได้", "ประมวลผลเรียบร้อยแล้ว"}, Ui.Messages.ToArray())
        Assert.False(processAfterPost)
        ' One voucher per vendor is made in book 1, numbered and referenced by the vendor code.
        ' Each purchase line is a debit, and the mapped payable is credited with the total, 500 +
        ' 20 = 520 for TCV1.
        Assert.Equal(New String() {
            "TCV1 TCV1 31 1 51001 1 0.00 500.00", "TCV1 TCV1 31 2 51002 1 0.00 20.00", "TCV1 TCV1 31 3 21001 2 0.00 520.00",
            "TCV2 TCV2 31 1 51001 1 0.00 40.00", "TCV2 TCV2 31 2 21002 2 0.00 40.00"}, Items(2053, 1))
    End Sub

    <Fact>
    Public Sub GL02EV_ShowsTheInventoryValuesAndSavesACorrectionOnce()
        Db.Use(Db.Main, "USER1")
        Fresh(2054, "14001")
        ' 41460 has no 2054 chart row, so it shows with an empty name (the double space in the
        ' expected text).
        Db.Exec("INSERT INTO IV_INVENTORY_VALUE (ACC_YEAR, ACC_MONTH, ACC_NO, AMOUNT) VALUES (2054, 3, '14001', 123.45), (2054, 3, '41460', 9)")
        Period(2054, 3)
        Ui.Reset()
        Dim shown As String() = Nothing
        Dim again As String() = Nothing
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL02EV)(Menu.Main.NavGL02EV)
                   Try
                       ' Amounts are formatted with the invariant culture so the "0.00" text does
                       ' not depend on the machine's decimal separator.
                       Dim rows = Function() screen.DataTable1.Rows.Cast(Of DataRow)().Select(Function(r) r("ACC_NO").ToString() & " " & r("ACC_NAME").ToString() & " " & CDec(r("AMOUNT")).ToString("0.00", CultureInfo.InvariantCulture)).ToArray()
                       Ui.Click(screen.btnExecute)
                       shown = rows()
                       ' EditCell opens the first row's AMOUNT cell. EndEdit must succeed for the
                       ' typed 150.5 to reach DataTable1 before Save.
                       Dim table = Ui.EditCell(screen.GridControl1, 0, "AMOUNT")
                       table.EditingControl.Text = "150.5"
                       Assert.True(table.EndEdit())
                       Ui.Pump()
                       Ui.Click(screen.BtnSave)
                       ' Save runs twice and both runs show the saved message, yet GL_INVENTORY_EV
                       ' ends with one row per account: the second save replaces the rows rather
                       ' than adding to them.
                       Ui.Click(screen.BtnSave)
                       ' Clear then Execute again reads back the saved values: 150.50 for 14001
                       ' instead of the source 123.45.
                       Ui.Click(screen.btnClear)
                       Ui.Click(screen.btnExecute)
                       again = rows()
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(New String() {"14001 A/C 14001 123.45", "41460  9.00"}, shown)
        Assert.Equal(New String() {"บันทึกข้อมูลเรียบร้อยแล้ว", "บันทึกข้อมูลเรียบร้อยแล้ว"}, Ui.Messages.ToArray())
        Assert.Equal(New String() {"14001 150.50", "41460 9.00"},
                     Db.Rows(" ", "SELECT ACC_NO, AMOUNT FROM GL_INVENTORY_EV WHERE BRANCH_CODE = 'M' AND BOOK_YEAR = 2054 AND BOOK_MONTH = 3 ORDER BY ACC_NO"))
        Assert.Equal(New String() {"14001 A/C 14001 150.50", "41460  9.00"}, again)
    End Sub

    <Fact>
    Public Sub ProceduresRefuseALockedMonth()
        Db.Use(Db.Main, "USER1")
        ' Uses 2054 like the GL02EV case, so Fresh clears that year first, and month 6 keeps the
        ' rows apart.
        Fresh(2054, "14001")
        Db.Exec("INSERT INTO IV_INVENTORY_VALUE (ACC_YEAR, ACC_MONTH, ACC_NO, AMOUNT) VALUES (2054, 6, '14001', 10)")
        Db.Exec("INSERT INTO PS_PURCHASE_SUMMARY (ACC_YEAR, ACC_MONTH, VCODE, ACC_NO, TOTAL_AMT) VALUES (2054, 6, 'TCV1', '14001', 5)")
        Period(2054, 6)
        Ui.Reset()
        ' Starts as True so the final assertion proves the disabled state was actually read.
        Dim process As Boolean = True
        Ui.Run(Sub()
                   Dim ev = Menu.Open(Of GL02EV)(Menu.Main.NavGL02EV)
                   Try
                       ' Execute runs before the lock and must show no message, since only two
                       ' messages are expected in all.
                       Ui.Click(ev.btnExecute)
                       ' GLLOCK locks the month while the screen is open; GL02EV saves without a check of its own.
                       Db.LockMonth(2054, 6)
                       Ui.Click(ev.BtnSave)
                   Finally
                       ev.Close()
                   End Try
                   Dim f = Menu.Open(Of GL02F)(Menu.Main.NavGL02F)
                   Try
                       Ui.Click(f.BtnCheck)
                       ' The check must refuse the locked month and leave Process disabled.
                       process = f.BtnProcess.Enabled
                   Finally
                       f.Close()
                   End Try
               End Sub)
        Assert.Equal(2, Ui.Messages.Count)
        ' Both messages, one from GL02EV's save and one from GL02F's check, carry the lock text
        ' for month 6 of 2054.
        Assert.All(Ui.Messages, Sub(m) Assert.Contains("เดือน 6 - ปี 2054 มีการล็อกข้อมูลสำหรับประมวลผลแล้ว", m))
        Assert.False(process)
        ' Nothing was saved for the month, and no purchase voucher was made.
        Assert.Equal(0, CInt(Db.Scalar("SELECT count(*) FROM GL_INVENTORY_EV WHERE BOOK_YEAR = 2054 AND BOOK_MONTH = 6")))
        Assert.Empty(Items(2054, 1))
    End Sub
End Class
