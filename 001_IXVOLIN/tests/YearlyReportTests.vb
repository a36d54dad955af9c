Imports IXVOLIN

' GL17x (REPORT YEARLY, both account databases by name) and GL18x (REPORT YEARLY - MONTH DETAIL, the
' connected database): each month of the range is read from GL05x_SELECT into the work table GL05x.
' Years 2065-2070. GL17D-F differ from GL17C only by their procedure, work table and report names;
' GL18B-F copy the same statement columns as GL17B-F, from the connected database (GL18B/E/F also
' pass @BRANCHCODE), and have no test here; GL17B reads only the closing month.
Public Class YearlyReportTests
    ''' <summary>
    ''' Statement rows for GL17C, GL17E and GL17B; String.Format fills {0} with the work table.
    ''' ACC_NO sorts as text, so a derived key such as "330100-PL" comes right after "330100" and
    ''' before "399999", and the balance-sheet expectation depends on that.
    ''' </summary>
    Private Const Lines As String = "SELECT MONTH, ACC_NO, ACC_NAME_THA, THIS_COL1, THIS_COL2, PREV_COL1, PREV_COL2 FROM {0} ORDER BY MONTH, ACC_NO"
    ''' <summary>
    ''' Both GL17A and GL18A are read from GL05A. GL17A writes two rows per month and account, one
    ''' per database, so BEGIN_AMT and then CUR_DR_AMT fix their order. In month 2, 110100 lists
    ''' 300.00 (EV) before 1500.00 (main), and 610100, where both rows open at 0, lists CUR_DR 0.00
    ''' before 50.00.
    ''' </summary>
    Private Const TrialLines As String = "SELECT MONTH, ACC_NO, ACC_NAME_THA, BEGIN_AMT, CUR_DR_AMT, CUR_CR_AMT, IN_DR_AMT, IN_CR_AMT, BAL_DR_AMT, BAL_CR_AMT FROM GL05A ORDER BY MONTH, ACC_NO, BEGIN_AMT, CUR_DR_AMT"

    ''' <summary>Enters chart lines "ACC_NO|ACC_TYPE|ACC_BALANCE|ACC_LEVEL|name".</summary>
    Private Shared Sub Chart(ByVal year As Integer, ByVal ParamArray chartLines() As String)
        ' Each line needs five '|'-separated fields, or f(4) throws IndexOutOfRangeException.
        ' Values bind by position to @p0..@p6, so field 4 goes to ACC_NAME_THA and the English
        ' name is just "E" plus the account number.
        For Each line In chartLines
            Dim f = line.Split("|"c)
            Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, ACC_BALANCE, ACC_LEVEL, USER_ID, UPDATE_DATE) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, 'TESTER', getdate())",
                    year, f(0), f(4), "E" & f(0), f(1), f(2), f(3))
        Next
    End Sub

    ''' <summary>The amount brought forward (AC00, credit negative) of the current database's branch.</summary>
    Private Shared Sub Opening(ByVal year As Integer, ByVal accNo As String, ByVal amount As Decimal)
        ' Only AC00 is set, on the branch given by Configuration.CF_ACC_BRANCH_CODE. Callers pass
        ' credit balances as negatives, as GL17B does with "210100|-200".
        Db.Exec("INSERT INTO GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO, AC00, USER_ID, UPDATE_DATE) VALUES (@p0, @p1, @p2, @p3, 'TESTER', getdate())",
                Configuration.CF_ACC_BRANCH_CODE, year, accNo, amount)
    End Sub

    ''' <summary>A saved voucher of the general journal: debit one account, credit another.</summary>
    Private Shared Sub Post(ByVal year As Integer, ByVal month As Integer, ByVal transNo As String, ByVal debitAcc As String, ByVal creditAcc As String, ByVal amount As Decimal)
        ' Read once so that the header and both items carry the same branch.
        Dim branch = Configuration.CF_ACC_BRANCH_CODE
        ' The header and its items are written with the same branch, year, month, BOOK_NO 7 and
        ' transNo.
        Db.Exec("INSERT INTO GL_JOURNAL_HEADER (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, BOOK_DATE, DESC1, USER_ID, UPDATE_DATE) VALUES (@p0, @p1, @p2, 7, @p3, '1', 'TEST', 'TESTER', getdate())",
                branch, year, month, transNo)
        ' Item 1 debits debitAcc with DEBIT_CREDIT "1" and item 2 credits creditAcc with "2", both
        ' for the same amount, so every voucher balances.
        For item As Integer = 1 To 2
            Db.Exec("INSERT INTO GL_JOURNAL_ITEM (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO, BOOK_DATE, ACC_NO, SECT_NO, DEBIT_CREDIT, AMOUNT, USER_ID, UPDATE_DATE) VALUES (@p0, @p1, @p2, 7, @p3, @p4, '1', @p5, '00', @p6, @p7, 'TESTER', getdate())",
                    branch, year, month, transNo, item, If(item = 1, debitAcc, creditAcc), item.ToString(), amount)
        Next
    End Sub

    ''' <summary>Opens the screen from its menu link, fills the boxes, clicks VIEW REPORT and returns the viewer's text.
    ''' The link is taken on the UI thread: the program's default form instances are per thread.</summary>
    Private Shared Function View(Of T As Form)(ByVal link As Func(Of DevExpress.XtraNavBar.NavBarItem), ByVal year As String, ByVal monthFrom As String, ByVal monthTo As String, Optional ByVal branch As String = Nothing, Optional ByVal langIndex As Integer = 0) As String
        ' Filled inside the lambda given to Ui.Run and returned afterwards; it stays Nothing
        ' unless the lambda reaches the viewer read.
        Dim shown As String = Nothing
        Ui.Run(Sub()
                   Dim screen As Form = Menu.Open(Of T)(link())
                   ' Searches all child controls and takes the first match. A missing name gives
                   ' an empty array, so (0) throws IndexOutOfRangeException.
                   Dim find = Function(name As String) screen.Controls.Find(name, True)(0)
                   Try
                       find("TbxYear").Text = year
                       find("TbxMonthFrom").Text = monthFrom
                       find("TbxMonthTo").Text = monthTo
                       ' Nothing leaves the branch box as the screen filled it, which GL18A relies
                       ' on.
                       If branch IsNot Nothing Then find("TbxBranchCode").Text = branch
                       ' Index 0 shows "Language = 1" on GL17A, and index 1 shows "@LANG = 2" on
                       ' GL18A.
                       CType(find("RdoLang"), DevExpress.XtraEditors.RadioGroup).SelectedIndex = langIndex
                       CType(find("BtnViewReport"), IButtonControl).PerformClick()
                       ' The viewer's text is taken here, before the Finally closes the screen.
                       shown = find("CrystalReportViewer1").Text
                   Finally
                       ' Runs even when a lookup or the click throws, so the screen is closed in
                       ' every case.
                       screen.Close()
                   End Try
               End Sub)
        Return shown
    End Function

    ''' <summary>
    ''' The year-to-date columns count from January, not from the range start. Main cash debits 500
    ''' + 200 = 700 and credits 50 + 30 = 80, and it opens month 2 at 1000 + 500 = 1500.
    ''' </summary>
    <Fact>
    Public Sub GL17A_FillsEachMonthFromBothDatabases()
        Dim trialChart = {"100000|1|0|1|สินทรัพย์", "110100|0|1|2|เงินสด", "410100|0|2|2|ขาย", "610100|0|1|2|ค่าใช้จ่าย"}
        Db.Use(Db.Ev)
        Db.ClearYear(2065)
        Chart(2065, trialChart)
        Opening(2065, "110100", 300D)
        Post(2065, 2, "E65-1", "110100", "410100", 70D)
        Db.Use(Db.Main)
        Db.ClearYear(2065)
        Chart(2065, trialChart)
        Opening(2065, "110100", 1000D)
        Post(2065, 1, "M65-1", "110100", "410100", 500D)
        Post(2065, 2, "M65-2", "110100", "410100", 200D)
        Post(2065, 2, "M65-3", "610100", "110100", 50D)
        Post(2065, 3, "M65-4", "610100", "110100", 30D)
        ' A month-9 row left in the main database's GL05A. The expected rows contain no month 9,
        ' so the report must empty the work table before filling it.
        Db.Exec("INSERT INTO GL05A (MONTH, ACC_NO) VALUES (9, 'STALE')")
        Ui.Reset()

        ' Months 2 to 3 of branch A. January's postings show only through the opening and
        ' year-to-date figures.
        Dim shown = View(Of GL17A)(Function() Menu.Main.NavGL17A, "2065", "2", "3", "A")

        Assert.Empty(Ui.Messages)
        ' Per month: the EV row and the main row of each posting account (the head line is left out).
        Assert.Equal(New String() {
            "2|110100|เงินสด|300.00|70.00|0.00|70.00|0.00|370.00|0.00",
            "2|110100|เงินสด|1500.00|200.00|50.00|700.00|50.00|1650.00|0.00",
            "2|410100|ขาย|-500.00|0.00|200.00|0.00|700.00|0.00|700.00",
            "2|410100|ขาย|0.00|0.00|70.00|0.00|70.00|0.00|70.00",
            "2|610100|ค่าใช้จ่าย|0.00|0.00|0.00|0.00|0.00|0.00|0.00",
            "2|610100|ค่าใช้จ่าย|0.00|50.00|0.00|50.00|0.00|50.00|0.00",
            "3|110100|เงินสด|370.00|0.00|0.00|70.00|0.00|370.00|0.00",
            "3|110100|เงินสด|1650.00|0.00|30.00|700.00|80.00|1620.00|0.00",
            "3|410100|ขาย|-700.00|0.00|0.00|0.00|700.00|0.00|700.00",
            "3|410100|ขาย|-70.00|0.00|0.00|0.00|70.00|0.00|70.00",
            "3|610100|ค่าใช้จ่าย|0.00|0.00|0.00|0.00|0.00|0.00|0.00",
            "3|610100|ค่าใช้จ่าย|50.00|30.00|0.00|80.00|0.00|80.00|0.00"}, Db.Rows("|", TrialLines))
        ' BMONTH and EMONTH echo the month boxes 2 and 3, and they follow YEAR.
        Assert.Equal("GL17A_Report.rpt" & vbCrLf & "Language = 1" & vbCrLf & "YEAR = 2065" & vbCrLf & "EMONTH = 3" & vbCrLf & "BMONTH = 2", shown)
    End Sub

    <Fact>
    Public Sub GL18A_FillsEachMonthFromTheConnectedDatabase()
        Dim trialChart = {"110100|0|1|2|เงินสด", "410100|0|2|2|ขาย"}
        Db.Use(Db.Main)
        Db.ClearYear(2066)
        Chart(2066, trialChart)
        Opening(2066, "110100", 5000D)
        Post(2066, 1, "M66-1", "110100", "410100", 900D)
        ' The last Db.Use before the view makes EV the connected database, so main's 5000 opening
        ' and 900 posting must not appear.
        Db.Use(Db.Ev)
        Db.ClearYear(2066)
        Chart(2066, trialChart)
        Opening(2066, "110100", 100D)
        Post(2066, 1, "E66-1", "110100", "410100", 40D)
        Post(2066, 2, "E66-2", "110100", "410100", 60D)
        Ui.Reset()

        ' The branch box keeps the connected database's own code (E); English.
        Dim shown = View(Of GL18A)(Function() Menu.Main.NavGL18A, "2066", "1", "2", langIndex:=1)

        Assert.Empty(Ui.Messages)
        ' Cash opens at 100 and rises by 40 in month 1 to 140, then by 60 in month 2 to 200, with
        ' 100 debited year to date. Sales open month 2 at -40 because credits are negative.
        Assert.Equal(New String() {
            "1|110100|เงินสด|100.00|40.00|0.00|40.00|0.00|140.00|0.00",
            "1|410100|ขาย|0.00|0.00|40.00|0.00|40.00|0.00|40.00",
            "2|110100|เงินสด|140.00|60.00|0.00|100.00|0.00|200.00|0.00",
            "2|410100|ขาย|-40.00|0.00|60.00|0.00|100.00|0.00|100.00"}, Db.Rows("|", TrialLines))
        ' GL18A's viewer text carries only the language parameter, with no year or month.
        Assert.Equal("GL18A_Report.rpt" & vbCrLf & "@LANG = 2", shown)
    End Sub

    <Fact>
    Public Sub GL17C_PutsIncomeAndExpenseLinesOfTheChosenBranch()
        Dim incomeChart = {"110100|0|1|2|เงินสด",
                           "400000|1|0|1|รายได้", "410100|0|2|2|ขาย", "410200|0|2|2|รายได้อื่น", "499999|3|0|1|รวมรายได้",
                           "600000|1|0|1|ค่าใช้จ่าย", "610100|0|1|2|เงินเดือน", "699999|3|0|1|รวมค่าใช้จ่าย",
                           "799999|3|0|1|กำไรสุทธิ"}
        Db.Use(Db.Main)
        ' Both years are cleared because the previous-year columns read 2068. The chart is entered
        ' only for 2069, yet the 2068 postings still fill PREV_COL1 and PREV_COL2.
        Db.ClearYear(2068, 2069)
        Chart(2069, incomeChart)
        Post(2069, 1, "M69-1", "110100", "410100", 9000D)
        Db.Use(Db.Ev)
        Db.ClearYear(2068, 2069)
        Chart(2069, incomeChart)
        Post(2068, 1, "E68-1", "110100", "410100", 1000D)
        Post(2068, 2, "E68-2", "610100", "110100", 400D)
        Post(2069, 1, "E69-1", "110100", "410100", 300D)
        Post(2069, 1, "E69-2", "110100", "410200", 20D)
        Post(2069, 1, "E69-3", "610100", "110100", 100D)
        Post(2069, 2, "E69-4", "110100", "410100", 200D)
        Post(2069, 2, "E69-5", "610100", "110100", 50D)
        ' The screen runs connected to main, but branch E is chosen, so main's 9000 sale must not
        ' appear in any line.
        Db.Use(Db.Main)
        Ui.Reset()

        Dim shown = View(Of GL17C)(Function() Menu.Main.NavGL17C, "2069", "1", "2", "E")

        ' Net profit is the income total less the expense total. For month 2 that is 200 - 50 =
        ' 150, and year to date 520 - 150 = 370. For 2068 it is 0 - 400 = -400 and 1000 - 400 =
        ' 600.
        Assert.Empty(Ui.Messages)
        ' Month, period, year to date, the same for 2068; heads carry no amounts; totals on the side
        ' of their first line; the last total sums the whole statement (net profit).
        Assert.Equal(New String() {
            "1|400000|รายได้||||",
            "1|410100|ขาย|300.00|300.00|1000.00|1000.00",
            "1|410200|รายได้อื่น|20.00|20.00|0.00|0.00",
            "1|499999|รวมรายได้|320.00|320.00|1000.00|1000.00",
            "1|600000|ค่าใช้จ่าย||||",
            "1|610100|เงินเดือน|100.00|100.00|0.00|0.00",
            "1|699999|รวมค่าใช้จ่าย|100.00|100.00|0.00|0.00",
            "1|799999|กำไรสุทธิ|220.00|220.00|1000.00|1000.00",
            "2|400000|รายได้||||",
            "2|410100|ขาย|200.00|500.00|0.00|1000.00",
            "2|410200|รายได้อื่น|0.00|20.00|0.00|0.00",
            "2|499999|รวมรายได้|200.00|520.00|0.00|1000.00",
            "2|600000|ค่าใช้จ่าย||||",
            "2|610100|เงินเดือน|50.00|150.00|400.00|400.00",
            "2|699999|รวมค่าใช้จ่าย|50.00|150.00|400.00|400.00",
            "2|799999|กำไรสุทธิ|150.00|370.00|-400.00|600.00"}, Db.Rows("|", String.Format(Lines, "GL05C")))
        Assert.Equal("GL17C_Report.rpt" & vbCrLf & "Language = 1" & vbCrLf & "YEAR = 2069" & vbCrLf & "EMONTH = 2" & vbCrLf & "BMONTH = 1", shown)
    End Sub

    <Fact>
    Public Sub GL17E_BranchAllAddsTheFiguresOfBothDatabases()
        Dim expenseChart = {"110100|0|1|2|เงินสด", "612000|0|1|2|ค่าขนส่ง"}
        Db.Use(Db.Ev)
        Db.ClearYear(2070)
        Chart(2070, expenseChart)
        Opening(2070, "612000", 5D)
        Post(2070, 3, "E70-1", "612000", "110100", 90D)
        Db.Use(Db.Main)
        Db.ClearYear(2070)
        Chart(2070, expenseChart)
        Post(2070, 3, "M70-1", "612000", "110100", 400D)
        Ui.Reset()

        ' With branch A, month 3 adds 90 from EV and 400 from main to make 490. The year-to-date
        ' column adds EV's opening 5 to reach 495. The cash account gets no line, and the test
        ' checks the work table rather than the viewer text.
        View(Of GL17E)(Function() Menu.Main.NavGL17E, "2070", "3", "3", "A")

        Assert.Empty(Ui.Messages)
        Assert.Equal(New String() {"3|612000|ค่าขนส่ง|490.00|495.00|0.00|0.00"}, Db.Rows("|", String.Format(Lines, "GL05E")))
    End Sub

    <Fact>
    Public Sub GL17B_BalanceSheetAtTheClosingMonthCarriesTheProfitAfterTheLastEquityAccount()
        Db.Use(Db.Ev)
        ' Both databases lose 2066 and 2067, so EV holds nothing for 2067 and branch A shows only
        ' the main figures.
        Db.ClearYear(2066, 2067)
        Db.Use(Db.Main)
        Db.ClearYear(2066, 2067)
        Chart(2067, "100000|1|0|1|สินทรัพย์", "110100|0|1|2|เงินสด", "120100|0|1|2|อุปกรณ์", "120200|0|2|2|ค่าเสื่อมราคาสะสม", "199999|3|0|1|รวมสินทรัพย์",
              "200000|1|0|1|หนี้สินและทุน", "210100|0|2|2|เจ้าหนี้", "310100|0|2|2|ทุน", "320100|0|2|2|กำไรสะสม", "330100|0|2|2|สำรอง", "399999|3|0|1|รวมหนี้สินและทุน",
              "410100|0|2|1|ขาย", "610100|0|1|1|ค่าใช้จ่าย")
        ' Each entry is "account|opening amount", with credits negative.
        For Each ob In {"110100|1000", "120100|500", "120200|-100", "210100|-200", "310100|-1000", "320100|-150", "330100|-50"}
            Opening(2067, ob.Split("|"c)(0), CDec(ob.Split("|"c)(1)))
        Next
        Post(2067, 1, "M67-1", "110100", "410100", 300D)
        Post(2067, 2, "M67-2", "610100", "110100", 80D)
        Post(2067, 2, "M67-3", "110100", "210100", 100D)
        Post(2067, 3, "M67-4", "610100", "120200", 20D)
        Ui.Reset()

        Dim shown = View(Of GL17B)(Function() Menu.Main.NavGL17B, "2067", "1", "3", "A")

        ' Cash is 1000 + 300 - 80 + 100 = 1320. Depreciation of -100 - 20 shows as 120, so assets
        ' total 1320 + 500 - 120 = 1700. On the other side, payables of 200 + 100 = 300 plus
        ' equity of 1000 + 150 + 50 and the profit of 200 also make 1700.
        Assert.Empty(Ui.Messages)
        ' Only the closing month; depreciation is taken off the assets; the profit of the revenue and
        ' expense accounts (300 - 100, month 3: -20) stands after the last equity account, inside the
        ' total, so both totals are 1700.
        Assert.Equal(New String() {
            "3|100000|สินทรัพย์||||",
            "3|110100|เงินสด|0.00|1320.00|0.00|0.00",
            "3|120100|อุปกรณ์|0.00|500.00|0.00|0.00",
            "3|120200|ค่าเสื่อมราคาสะสม|20.00|120.00|0.00|0.00",
            "3|199999|รวมสินทรัพย์|-20.00|1700.00|0.00|0.00",
            "3|200000|หนี้สินและทุน||||",
            "3|210100|เจ้าหนี้|0.00|300.00|0.00|0.00",
            "3|310100|ทุน|0.00|1000.00|0.00|0.00",
            "3|320100|กำไรสะสม|0.00|150.00|0.00|0.00",
            "3|330100|สำรอง|0.00|50.00|0.00|0.00",
            "3|330100-PL|กำไร (ขาดทุน) สุทธิ|-20.00|200.00|0.00|0.00",
            "3|399999|รวมหนี้สินและทุน|-20.00|1700.00|0.00|0.00"}, Db.Rows("|", String.Format(Lines, "GL05B")))
        Assert.Equal("GL17B_Report.rpt" & vbCrLf & "Language = 1" & vbCrLf & "YEAR = 2067" & vbCrLf & "EMONTH = 3" & vbCrLf & "BMONTH = 1", shown)
    End Sub
End Class
