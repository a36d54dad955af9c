Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports IXVOLIN

''' <summary>What a user does on the master-data screens' grids: pick a row or a cell, use the navigator.</summary>
Friend Module MasterData
    ''' <summary>Clicks the grid row whose field holds value (the grid gets the focus).</summary>
    Public Sub PickRow(ByVal grid As GridControl, ByVal view As GridView, ByVal field As String, ByVal value As Object)
        ' LocateByValue searches from row 0 in the named column and returns InvalidRowHandle when
        ' no row matches, which the assert turns into a test failure.
        Dim handle As Integer = view.LocateByValue(0, view.Columns(field), value)
        Assert.NotEqual(GridControl.InvalidRowHandle, handle)
        ' The grid is focused before the row handle is set, so the row change happens while the
        ' grid has the focus, as it does on a user's click.
        grid.Focus()
        Ui.Pump()
        view.FocusedRowHandle = handle
        Ui.Pump()
    End Sub

    ''' <summary>Picks value in the drop-down of a row's cell and posts it, as a user's pick and Tab do.</summary>
    Public Sub PickInCell(ByVal grid As GridControl, ByVal view As GridView, ByVal handle As Integer, ByVal field As String, ByVal value As String)
        ' The row is focused first, so the editor that Ui.EditCell opens belongs to that row.
        view.FocusedRowHandle = handle
        Dim table As DataGridView = Ui.EditCell(grid, handle, field)
        Dim box = CType(table.EditingControl, ComboBox)
        ' An item matches when its text equals value or starts with value and a space, so "TAV1"
        ' would pick "TAV1 name". First throws if nothing matches.
        box.SelectedItem = box.Items.Cast(Of Object)().First(Function(i) i.ToString() = value OrElse i.ToString().StartsWith(value & " "))
        ' EndEdit returns False when the grid refuses the value, and the assert then fails.
        Assert.True(table.EndEdit())
        Ui.Pump()
    End Sub

    ''' <summary>Clicks a button of the grid's navigator ("+" append, "-" remove).</summary>
    Public Sub NavigatorButton(ByVal grid As GridControl, ByVal text As String)
        ' The navigator buttons are found by their Text. First throws if no button carries that
        ' text.
        Dim button = grid.EmbeddedNavigator.Controls.OfType(Of Button)().First(Function(b) b.Text = text)
        button.PerformClick()
        Ui.Pump()
    End Sub
End Module

''' <summary>
''' Drives the month-lock screen: picks a year in its grid, ticks month boxes, applies them, and
''' checks the lock rows and per-month messages.
''' </summary>
Public Class GLLOCKTests
    <Fact>
    Public Sub LocksMonthsOfTheChosenYearThenUnlocksOne()
        Db.Use(Db.Main)
        Db.Exec("DELETE FROM GL_YEARMONTH_LOCK WHERE LOCK_YEAR = @p0", 2040)
        ' Month 3 starts with a row whose flag is NULL, shown as unlocked. Month 4 has no row at
        ' all, so applying must add one.
        Db.Exec("INSERT INTO GL_YEARMONTH_LOCK (LOCK_YEAR, LOCK_MONTH, GL_LOCK_FLAG, USER_ID, UPDATE_DATE) VALUES (@p0, 3, NULL, 'T', getdate())", 2040)
        Ui.Reset()
        Dim flags As New List(Of String)
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GLLOCK)(Menu.Main.NavGLLOCK)
                   Try
                       MasterData.PickRow(screen.GridControl1, screen.GridView1, "LOCK_YEAR", "2040")
                       Assert.Equal("2040", screen.TbxYear.Text)
                       ' A NULL flag shows as an unticked box.
                       Assert.False(screen.checkMar.Checked)
                       screen.checkMar.Checked = True
                       screen.checkApr.Checked = True
                       ' The first apply turns month 3's flag to '*' and inserts month 4. Both
                       ' rows record TESTER, the user Db.Use sets by default.
                       Ui.Click(screen.btnTest)
                       flags.Add(LockRows(2040))
                       screen.checkApr.Checked = False
                       ' After month 4 is unticked, its row is kept and its flag reads '-' in
                       ' LockRows, which maps NULL to '-' as well. Month 3 is reported unchanged.
                       Ui.Click(screen.btnTest)
                       flags.Add(LockRows(2040))
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        ' Db.Rows with an empty separator joins month, flag and user with nothing between them,
        ' giving 3*TESTER.
        Assert.Equal({"3*TESTER,4*TESTER", "3*TESTER,4-TESTER"}, flags.ToArray())
        Assert.Equal(2, Ui.Messages.Count)
        Assert.Contains("เดือน : 3 เปลี่ยนสู่สถานะล็อค", Ui.Messages(0))
        Assert.Contains("เดือน : 4 เพิ่มใหม่ลงในระบบ", Ui.Messages(0))
        Assert.Contains("เดือน : 4 เปลี่ยนสู่สถานะปลดล็อค", Ui.Messages(1))
        Assert.Contains("เดือน : 3 ไม่มีการเปลี่ยนแปลงใดๆ ", Ui.Messages(1))
    End Sub

    ' A database that has locked no month yet: the screen lists the working year and the next.
    <Fact>
    Public Sub OpensOnAnEmptyLockTableWithTheWorkingYear()
        ' Uses the second database, so emptying the whole lock table leaves the main database's
        ' locks alone.
        Db.Use(Db.Ev)
        GlobalFunction.ACC_YEAR = 2042
        ' The existing rows are copied first and put back in the Finally, even when the test
        ' fails.
        Dim kept = Db.Query("SELECT LOCK_YEAR, LOCK_MONTH, GL_LOCK_FLAG, USER_ID, UPDATE_DATE FROM GL_YEARMONTH_LOCK")
        Db.Exec("DELETE FROM GL_YEARMONTH_LOCK")
        Ui.Reset()
        Dim years As String = Nothing
        Try
            Ui.Run(Sub()
                       Dim screen = Menu.Open(Of GLLOCK)(Menu.Main.NavGLLOCK)
                       Try
                           years = String.Join(",", screen.LOCKTable.Rows.Cast(Of DataRow)().Select(Function(r) r("LOCK_YEAR").ToString()))
                       Finally
                           screen.Close()
                       End Try
                   End Sub)
        Finally
            For Each r As DataRow In kept.Rows
                ' The INSERT names no columns, so it relies on the table's column order matching
                ' the SELECT that filled kept.
                Db.Exec("INSERT INTO GL_YEARMONTH_LOCK VALUES (@p0, @p1, @p2, @p3, @p4)", r.ItemArray)
            Next
        End Try
        ' With no lock rows at all, the screen lists the working year 2042 and the year after it.
        Assert.Equal("2042,2043", years)
        Assert.Empty(Ui.Messages)
    End Sub

    ' The year's lock rows as month, flag ("-" for none) and user, by month.
    Private Function LockRows(ByVal year As Integer) As String
        ' Returns, for example, "3*TESTER,4*TESTER": each row is month, flag and user, and rows
        ' are joined by commas in month order.
        Return String.Join(",", Db.Rows("", "SELECT LOCK_MONTH, coalesce(GL_LOCK_FLAG, '-'), USER_ID FROM GL_YEARMONTH_LOCK WHERE LOCK_YEAR = @p0 ORDER BY LOCK_MONTH", year))
    End Function
End Class

''' <summary>
''' Drives the chart-of-accounts screen GL07A against accounts numbered 6X4nn in year 2041 and
''' checks what its buttons write.
''' </summary>
Public Class GL07ATests
    ' Account numbers must match the screen's mask [1-6][0-9,X]{4}: this file's are 6X4nn.
    Private Sub SetUpYear()
        Db.Use(Db.Main)
        GlobalFunction.ACC_YEAR = 2041
        ' Deletes the 6X4 rows of every year, removing journal lines, then chart data, then the
        ' chart itself.
        Db.Exec("DELETE FROM GL_JOURNAL_ITEM WHERE ACC_NO LIKE '6X4%'")
        Db.Exec("DELETE FROM GL_CHART_DATA WHERE ACC_NO LIKE '6X4%'")
        Db.Exec("DELETE FROM GL_CHART WHERE ACC_NO LIKE '6X4%'")
        Ui.Reset()
    End Sub

    ' The chart listing (FillGrid) runs after each change: this test also runs its statement on the schema.
    <Fact>
    Public Sub AddsEditsAndDeletesAnAccountOfTheYear()
        SetUpYear()
        ' A row for the same number in 2040 lets the test prove that edits and deletes touch only
        ' the working year.
        Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG) VALUES (2040, '6X401', 'เงินสดปีก่อน', 'Last year cash')")
        Dim shown As String = Nothing
        Dim added, edited As DataTable
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL07A)(Menu.Main.NavGL07A)
                   Try
                       Ui.Type(screen.TbxCH_ACNO, "6X401")
                       Ui.Type(screen.TbxCH_NA1, "เงินสดทดสอบ")
                       Ui.Type(screen.TbxCH_NA2, "Test cash")
                       Ui.Type(screen.TbxCH_TY, "0")
                       Ui.Type(screen.TbxCH_BL, "1")
                       Ui.Type(screen.TbxCH_LV, "2")
                       Ui.Type(screen.TbxCH_DS1, "first")
                       ' Adding writes both a GL_CHART row and a branch-M GL_CHART_DATA row for
                       ' the working year, as the joined query checks.
                       Ui.Click(screen.BtnAdd)
                       ' The listing then focuses the new account. Its ACC_NAME is the Thai name
                       ' with six leading spaces.
                       shown = screen.GridView1.GetFocusedRowCellValue("ACC_NAME").ToString()
                       ' AC00 + AC12 comes to 0 for the new account's data row, and ACC_SUMMARY
                       ' stays NULL.
                       added = Db.Query("SELECT C.ACC_NAME_THA, C.ACC_NAME_ENG, C.ACC_TYPE, C.ACC_BALANCE, C.ACC_LEVEL, C.ACC_SUMMARY, C.ACC_DESC1, C.USER_ID, D.BRANCH_CODE, D.AC00 + D.AC12 " &
                                        "FROM GL_CHART C JOIN GL_CHART_DATA D ON D.ACC_YEAR = C.ACC_YEAR AND D.ACC_NO = C.ACC_NO WHERE C.ACC_YEAR = @p0 AND C.ACC_NO = '6X401'", 2041)
                       ' Typing the number again loads the account for editing.
                       Ui.Type(screen.TbxCH_ACNO, "6X401")
                       Ui.Type(screen.TbxCH_NA2, "Test cash edited")
                       ' Only the English name changes. DESC1 keeps "first" from the add.
                       Ui.Click(screen.BtnSave)
                       edited = Db.Query("SELECT ACC_NAME_ENG, ACC_DESC1 FROM GL_CHART WHERE ACC_YEAR = @p0 AND ACC_NO = '6X401'", 2041)
                       ' The delete removes the year's GL_CHART row. The year's data row is kept
                       ' but renamed to 6X401-@1.
                       Ui.Click(screen.BtnDel)
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(New Object() {"เงินสดทดสอบ", "Test cash", "0", "1", "2", DBNull.Value, "first", "TESTER", "M", 0D}, added.Rows(0).ItemArray)
        Assert.Equal("      เงินสดทดสอบ", shown)
        Assert.Equal(New Object() {"Test cash edited", "first"}, edited.Rows(0).ItemArray)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM GL_CHART WHERE ACC_YEAR = @p0 AND ACC_NO = '6X401'", 2041)))
        ' The edit and the delete leave the account's other years alone.
        Assert.Equal("Last year cash", Db.Scalar("SELECT ACC_NAME_ENG FROM GL_CHART WHERE ACC_YEAR = 2040 AND ACC_NO = '6X401'"))
        Assert.Equal("6X401-@1", Db.Scalar("SELECT ACC_NO FROM GL_CHART_DATA WHERE ACC_YEAR = @p0 AND ACC_NO LIKE '6X401%'", 2041))
        Assert.Equal({"บันทึกข้อมูลเรียบร้อยแล้ว", "บันทึกข้อมูลเรียบร้อยแล้ว", "ลบข้อมูลเรียบร้อยแล้ว"}, Ui.Messages.ToArray())
    End Sub

    <Fact>
    Public Sub RefusesDeletingAnAccountInUseAndAddingItTwiceOrWithAWrongBalance()
        SetUpYear()
        ' 6X402 already exists with type '1' and balance '0', and the journal line inserted below
        ' uses it.
        Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, ACC_BALANCE, ACC_LEVEL) VALUES (@p0, '6X402', 'ค่าใช้จ่าย', 'Expense', '1', '0', '1')", 2041)
        Db.Exec("INSERT INTO GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO) VALUES ('M', @p0, '6X402')", 2041)
        Db.Exec("INSERT INTO GL_JOURNAL_ITEM (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO, ACC_NO, AMOUNT) VALUES ('M', @p0, 1, 7, 'TA1', 1, '6X402', 10)", 2041)
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL07A)(Menu.Main.NavGL07A)
                   Try
                       Ui.Type(screen.TbxCH_ACNO, "6X402")
                       Ui.Type(screen.TbxCH_NA1, "ค่าใช้จ่าย")
                       ' Delete is refused because the account has a journal line. Add is refused
                       ' because the number already exists.
                       Ui.Click(screen.BtnDel)
                       Ui.Click(screen.BtnAdd)
                       ' Type 0 asks for balance 1 or 2; the loaded balance is still 0.
                       Ui.Type(screen.TbxCH_TY, "0")
                       ' Save is refused by the type-and-balance rule.
                       Ui.Click(screen.BtnSave)
                       Ui.Type(screen.TbxCH_NA1, "")
                       ' With the Thai name cleared, save is refused for the missing name.
                       Ui.Click(screen.BtnSave)
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal({"Account No. นี้ถูกนำไปใช้แล้ว ไม่สามารถลบได้", "มี ACCOUNT NO นี้แล้ว",
                      "ACCOUNT TYPE เป็น 0 ACCOUNT BALANCE ต้องเป็น 1 หรือ 2 เท่านั้น", "กรุณากรอก ACCOUNT NAME (THAI) ก่อน"}, Ui.Messages.ToArray())
        ' None of the refused actions changed the account, and its single data row is still the
        ' only one.
        Assert.Equal(New Object() {"ค่าใช้จ่าย", "1", "0"}, Db.Query("SELECT ACC_NAME_THA, ACC_TYPE, ACC_BALANCE FROM GL_CHART WHERE ACC_YEAR = @p0 AND ACC_NO = '6X402'", 2041).Rows(0).ItemArray)
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM GL_CHART_DATA WHERE ACC_NO = '6X402'")))
    End Sub
End Class

''' <summary>
''' Drives the purchase-mapping screen GL08: loads a year's mapping, edits it through the grid's
''' navigator and cells, and checks the saved rows.
''' </summary>
Public Class GL08Tests
    <Fact>
    Public Sub SavesTheYearsMappingAsEditedInTheGrid()
        Db.Use(Db.Main)
        Db.Exec("DELETE FROM GL_CHART WHERE ACC_YEAR = @p0 AND ACC_NO LIKE '6X4%'", 2042)
        For i As Integer = 1 To 3
            ' Adds accounts 6X421 to 6X423, whose Thai names end in 1 to 3. The mapping copies
            ' these names.
            Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_THA, ACC_LEVEL) VALUES (@p0, @p1, @p2, '1')", 2042, "6X42" & i, "ซื้อ " & i)
        Next
        Db.Exec("DELETE FROM PS_VENDER WHERE VCODE LIKE 'TAV%'")
        Db.Exec("INSERT INTO PS_VENDER (VCODE, VNAME) VALUES ('TAV1', 'ผู้ขาย 1'), ('TAV2', 'ผู้ขาย 2')")
        Db.Exec("DELETE FROM PS_PURCHASE_MAPPING WHERE YEAR = @p0", 2042)
        ' The year starts with two rows: 6X421 mapped to TAV1, and 6X422 mapped to TAV2.
        Db.Exec("INSERT INTO PS_PURCHASE_MAPPING (YEAR, ACC_NO, ACC_NAME, VCODE, VNAME) VALUES (@p0, '6X421', 'ซื้อ 1', 'TAV1', 'ผู้ขาย 1')", 2042)
        Db.Exec("INSERT INTO PS_PURCHASE_MAPPING (YEAR, ACC_NO, ACC_NAME, VCODE, VNAME) VALUES (@p0, '6X422', 'ซื้อ 2', 'TAV2', 'ผู้ขาย 2')", 2042)
        Ui.Reset()
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL08)(Menu.Main.NavGL08)
                   Try
                       ' Saving with no year is refused with the first message.
                       Ui.Type(screen.TbxYEAR, "")
                       Ui.Click(screen.BtnSave)
                       ' Typing the year and moving to the grid loads that year's two mapping
                       ' rows.
                       Ui.Type(screen.TbxYEAR, "2042")
                       screen.GridControl1.Focus()
                       Ui.Pump()
                       Assert.Equal(2, screen.GridView1.RowCount)
                       ' Remove the first row, then edit the one after it and a new one: each lookup
                       ' must fill in the name of the row being edited.
                       screen.GridView1.FocusedRowHandle = screen.GridView1.LocateByValue(0, screen.colACC_NO, "6X421")
                       ' Removing 6X421 makes the 6X422 row row 0. Changing its account to 6X423
                       ' keeps vendor TAV2 and takes its name from the chart.
                       MasterData.NavigatorButton(screen.GridControl1, "-")
                       MasterData.PickInCell(screen.GridControl1, screen.GridView1, 0, "ACC_NO", "6X423")
                       ' The appended row becomes row 1 and gets account 6X421 and vendor TAV1.
                       ' Each pick fills the name of that same row.
                       MasterData.NavigatorButton(screen.GridControl1, "+")
                       MasterData.PickInCell(screen.GridControl1, screen.GridView1, 1, "ACC_NO", "6X421")
                       MasterData.PickInCell(screen.GridControl1, screen.GridView1, 1, "VCODE", "TAV1")
                       Ui.Click(screen.BtnSave)
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        ' The save replaces the year's mapping with exactly the two rows left in the grid, listed
        ' here by ACC_NO.
        Assert.Equal({"6X421|ซื้อ 1|TAV1|ผู้ขาย 1", "6X423|ซื้อ 3|TAV2|ผู้ขาย 2"},
                     Db.Rows("|", "SELECT ACC_NO, ACC_NAME, VCODE, VNAME FROM PS_PURCHASE_MAPPING WHERE YEAR = @p0 ORDER BY ACC_NO", 2042))
        Assert.Equal({"กรุณากรอก ปี ก่อนสั่งบันทึก", "บันทึกข้อมูลเรียบร้อยแล้ว"}, Ui.Messages.ToArray())
    End Sub
End Class

''' <summary>
''' Drives the journal-type screen GL09B: picks book 40 in its grid, edits its names and display
''' texts, and checks the saved row.
''' </summary>
Public Class GL09BTests
    <Fact>
    Public Sub SavesTheNamesAndDisplayTextsOfTheChosenBook()
        Db.Use(Db.Main)
        ' Book 40 is removed before the test and again in the Finally, so it never stays behind.
        Db.Exec("DELETE FROM GL_JOURNAL_TYPE WHERE BOOK_NO = 40")
        Db.Exec("INSERT INTO GL_JOURNAL_TYPE (BOOK_NO, BOOK_NAME_THA, BOOK_NAME_ENG, BOOK_ABBR, PRN_FLAG, DISPLAY1, DISPLAY2, DISPLAY3) VALUES (40, 'สมุดทดสอบ', 'Test Journal', 'TA', 'N', 'D1', 'D2', 'D3')")
        Ui.Reset()
        Dim saved As DataTable = Nothing
        Try
            Ui.Run(Sub()
                       Dim screen = Menu.Open(Of GL09B)(Menu.Main.NavGL09B)
                       Try
                           ' Picking the row loads its fields into the edit boxes, as the check of
                           ' the Thai name shows.
                           MasterData.PickRow(screen.GridControl1, screen.GridView1, "BOOK_NO", "40")
                           Assert.Equal("สมุดทดสอบ", screen.TbxBK_NAME1.Text)
                           Ui.Type(screen.TbxBK_NAME1, "สมุดทดสอบแก้ไข")
                           Ui.Type(screen.TbxBK_NAME2, "Test Journal 2")
                           Ui.Type(screen.TbxBK_ABBR, "TB")
                           Ui.Type(screen.TbxDISPLAY1, "VOUCHER")
                           Ui.Type(screen.TbxDISPLAY2, "BILL NO.")
                           Ui.Type(screen.TbxDISPLAY3, "BILL DATE")
                           Ui.Click(screen.BtnSave)
                       Finally
                           screen.Close()
                       End Try
                   End Sub)
            saved = Db.Query("SELECT BOOK_NAME_THA, BOOK_NAME_ENG, BOOK_ABBR, PRN_FLAG, DISPLAY1, DISPLAY2, DISPLAY3, USER_ID FROM GL_JOURNAL_TYPE WHERE BOOK_NO = 40")
        Finally
            Db.Exec("DELETE FROM GL_JOURNAL_TYPE WHERE BOOK_NO = 40")
        End Try
        ' PRN_FLAG keeps its 'N', since the test never touched it, and USER_ID becomes the login
        ' user.
        Assert.Equal(New Object() {"สมุดทดสอบแก้ไข", "Test Journal 2", "TB", "N", "VOUCHER", "BILL NO.", "BILL DATE", "TESTER"}, saved.Rows(0).ItemArray)
        Assert.Equal({"บันทึกข้อมูลเรียบร้อยแล้ว"}, Ui.Messages.ToArray())
    End Sub
End Class

''' <summary>
''' Drives the sales-journal mapping screen GL10: adds a customer row for the working year, chooses
''' a receivable account and saves, and checks warnings and refusals.
''' </summary>
Public Class GL10Tests
    Private Sub SetUpYear(ByVal year As Integer)
        Db.Use(Db.Main)
        GlobalFunction.ACC_YEAR = year
        ' The year's chart is cleared too, so a test that adds no chart rows meets a year without
        ' one.
        Db.Exec("DELETE FROM GL_SALES_JOURNAL_MAPPING WHERE ACC_YEAR = @p0", year)
        Db.Exec("DELETE FROM GL_CHART WHERE ACC_YEAR = @p0", year)
        ' Customers TAC01 and TAC02 exist. TAC99, used later, does not.
        Db.Exec("DELETE FROM CS_CUSTOMER WHERE CUST_CODE LIKE 'TAC%'")
        Db.Exec("INSERT INTO CS_CUSTOMER (CUST_CODE, CUST_NAME) VALUES ('TAC01', 'ลูกค้า 1'), ('TAC02', 'ลูกค้า 2')")
        Ui.Reset()
    End Sub

    ' The listing joins the year's mapping with CS_CUSTOMER (and reads GL_CHART): this test also runs
    ' those statements on the schema.
    <Fact>
    Public Sub EntersTheFirstMappingOfAYearThenChangesItsAccount()
        SetUpYear(2043)
        ' Of these three accounts, the screen's GL_CHART table ends up holding two, 13101 and
        ' 13102.
        Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_ENG) VALUES (@p0, '13101', 'Receivable 1'), (@p0, '13102', 'Receivable 2'), (@p0, '14000', 'Other')", 2043)
        Dim listed As String = Nothing
        Dim first As DataTable = Nothing
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL10)(Menu.Main.navGL10)
                   Try
                       Ui.Type(screen.tbxCustCode, "TAC01")
                       ' Adding a row for the customer shows the add message. The grid then has
                       ' that one row.
                       Ui.Click(screen.btnAddNew)
                       Assert.Equal(1, screen.GridView1.RowCount)
                       MasterData.PickInCell(screen.GridControl1, screen.GridView1, 0, "ACC_RECEIVABLE_NO", "13101")
                       Ui.Click(screen.btnSAVE)
                       ' The saved row gets ITEM_NO 1, CONSIGN_OWNSTOCK "CON" and MAT_ABV "OT",
                       ' while ACC_REVENUE_NO stays NULL.
                       first = Db.Query("SELECT CUST_CODE, ITEM_NO, CONSIGN_OWNSTOCK, MAT_ABV, ACC_RECEIVABLE_NO, ACC_REVENUE_NO, USER_ID FROM GL_SALES_JOURNAL_MAPPING WHERE ACC_YEAR = @p0", 2043)
                       ' Refresh reloads the row with the customer's name joined in from
                       ' CS_CUSTOMER.
                       Ui.Click(screen.btnRefresh)
                       Dim row = screen.GL_SALES_JOURNAL_MAPPING.Rows(0)
                       listed = row("CUST_NAME") & "|" & row("ACC_RECEIVABLE_NO") & "|" & screen.GL_CHART.Rows.Count
                       ' Changing the account of the saved row and saving again updates that same
                       ' row to 13102.
                       MasterData.PickInCell(screen.GridControl1, screen.GridView1, 0, "ACC_RECEIVABLE_NO", "13102")
                       Ui.Click(screen.btnSAVE)
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(1, first.Rows.Count)
        Assert.Equal(New Object() {"TAC01", 1, "CON", "OT", "13101", DBNull.Value, "TESTER"}, first.Rows(0).ItemArray)
        Assert.Equal("ลูกค้า 1|13101|2", listed)
        Assert.Equal("13102", Db.Scalar("SELECT ACC_RECEIVABLE_NO FROM GL_SALES_JOURNAL_MAPPING WHERE ACC_YEAR = @p0 AND CUST_CODE = 'TAC01'", 2043))
        Assert.Equal({"เพิ่มรายการเรียบร้อยโดยรายการที่เพิ่มใหม่จะอยู่แถวด้านล่างสุด", "บันทึกข้อมูลเรียบร้อย", "บันทึกข้อมูลเรียบร้อย"}, Ui.Messages.ToArray())
    End Sub

    <Fact>
    Public Sub WarnsOfAMissingChartAndRefusesUnknownAndDuplicateCustomers()
        SetUpYear(2044)
        ' The year already maps TAC02 but has no chart, so opening the screen warns about the
        ' missing chart first.
        Db.Exec("INSERT INTO GL_SALES_JOURNAL_MAPPING (CUST_CODE, ACC_YEAR, ITEM_NO) VALUES ('TAC02', @p0, 1)", 2044)
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL10)(Menu.Main.navGL10)
                   Try
                       Ui.Type(screen.tbxCustCode, "TAC99")
                       Ui.Click(screen.btnAddNew)
                       Ui.Type(screen.tbxCustCode, "TAC02")
                       Ui.Click(screen.btnAddNew)
                       ' After both refused additions, only the row loaded when the screen opened
                       ' is left.
                       Assert.Equal(1, screen.GL_SALES_JOURNAL_MAPPING.Rows.Count)
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        ' The four messages come in order: the missing chart on opening, then the unknown
        ' customer, then the two messages that follow the second add.
        Assert.Equal({"ไม่พบข้อมูลหมายเลขบัญชีสำหรับปี 2044 (GL_CHART on 2044 was not found)", "ไม่พบรหัสลูกค้าดังกล่าว",
                      "กรุณากรอกรหัสลูกค้าก่อน", "มีรหัสลูกค้านี้อยู่แล้วในรายการ"}, Ui.Messages.ToArray())
    End Sub

    ' A server that cannot be reached: loading and saving show the error instead of throwing.
    <Fact>
    Public Sub ShowsTheErrorWhenTheServerCannotBeReached()
        SetUpYear(2045)
        Try
            Ui.Run(Sub()
                       ' The link is taken while the settings still point at the working server.
                       ' Only the screen's own loading meets the unreachable address.
                       Dim link = Menu.Main.navGL10
                       Configuration.CFDataSource = "127.0.0.1,1"
                       Dim screen = Menu.Open(Of GL10)(link)
                       Try
                           Ui.Click(screen.btnSAVE)
                       Finally
                           screen.Close()
                       End Try
                   End Sub)
        Finally
            ' Db.Use restores the working server's settings for later tests, even when the test
            ' fails.
            Db.Use(Db.Main)
        End Try
        ' Loading and saving report three messages in all, instead of throwing. The second begins
        ' with "- " and the missing-chart text.
        Assert.Equal(3, Ui.Messages.Count)
        Assert.StartsWith("- ไม่พบข้อมูลหมายเลขบัญชีสำหรับปี 2045", Ui.Messages(1))
    End Sub
End Class
