Imports System.Reflection
Imports IXVOLIN

''' <summary>
''' GL02A (add), GL02B (edit, delete: the same screen in mode "U") and GL02C (journal report), through
''' the main menu's links. Book 7 (General Journal) is picked in the book dialog.
''' </summary>
Public Class JournalTests
    ''' <summary>
    ''' The message the journal screens show after a successful save, compared word for word.
    ''' </summary>
    Private Const Saved As String = "บันทึกข้อมูลเรียบร้อยแล้ว"

    ' The chart of the year (three posting accounts, one heading), no vouchers and no locks in it.
    Private Shared Sub Setup(ByVal year As Integer, ByVal month As Integer)
        Db.Use(Db.Main)
        ' Each test uses its own year and clears it first, so vouchers, balances and locks left by
        ' other tests or earlier runs cannot leak in.
        Db.ClearYear(year)
        ' ACC_TYPE '1' marks the heading 51000 and '0' marks the three posting accounts. The
        ' English names are what the screen shows in its account-name boxes.
        Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_ENG, ACC_TYPE) VALUES " &
                "(@p0, '51000', 'Current assets', '1'), (@p0, '51101', 'Cash', '0'), " &
                "(@p0, '51102', 'Bank', '0'), (@p0, '52101', 'Payables', '0')", year)
        ' Sets the working period directly, in place of going through GL00. The journal screens
        ' read it from these shared fields.
        GlobalFunction.ACC_YEAR = year
        GlobalFunction.ACC_MONTH = month
        Ui.Reset()
    End Sub

    ' A voucher of book 7 with lines (account, "1"/"2", amount) numbered 1, 2, ...
    Private Shared Sub Voucher(ByVal year As Integer, ByVal month As Integer, ByVal transNo As String, ByVal ParamArray lines() As Object)
        ' The header keeps BOOK_DATE as the day text '15' and takes REF2 from a Date. The edit
        ' test reads that REF2 back as 15/05/yyyy.
        Db.Exec("INSERT INTO GL_JOURNAL_HEADER (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, BOOK_DATE, REF1, REF2, DESC1) " &
                "VALUES ('M', @p0, @p1, 7, @p2, '15', 'R-1', @p3, 'first')", year, month, transNo, New Date(year, month, 15))
        ' Lines come in triples of account, side and amount. Index i = 0, 3, 6 gives ITEM_NO i \ 3
        ' + 1 = 1, 2, 3. A count that is not a multiple of three throws when reading lines(i + 1)
        ' or lines(i + 2).
        For i As Integer = 0 To lines.Length - 1 Step 3
            ' Every seeded line gets SECT_NO '00' and WEIGHT 0, which is why an edited voucher's
            ' lines show a weight of 0.00.
            Db.Exec("INSERT INTO GL_JOURNAL_ITEM (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO, BOOK_DATE, ACC_NO, SECT_NO, DEBIT_CREDIT, WEIGHT, AMOUNT) " &
                    "VALUES ('M', @p0, @p1, 7, @p2, @p3, '15', @p4, '00', @p5, 0, @p6)", year, month, transNo, i \ 3 + 1, lines(i), lines(i + 1), lines(i + 2))
        Next
    End Sub

    ' Opens GL02A ("A", add) or GL02B ("U", edit) from the menu and picks book 7.
    Private Shared Function OpenJournal(ByVal mode As String) As GL02A
        ' Answers the modal book dialog that opens with either journal screen. Index 6 is the
        ' seventh entry, the book 7 named in the class comment.
        Ui.ModalHandler = Sub(f)
                              Dim dialog = CType(f, SelectBookDialog)
                              dialog.LstBook.SelectedIndex = 6
                              dialog.BtnSelect.PerformClick()
                          End Sub
        ' Both links give a GL02A instance, because the edit screen is the same form opened in
        ' mode "U".
        Return Menu.Open(Of GL02A)(If(mode = "A", Menu.Main.NavGL02A, Menu.Main.NavGL02B))
    End Function

    ' Types text into a box (a search box: into its text part) and moves on, so its Leave handler runs.
    Private Shared Sub Type(ByVal screen As GL02A, ByVal box As Control, ByVal text As String)
        ' TryCast gives Nothing for a plain box, and the text is then typed into the box itself.
        Dim search = TryCast(box, TextBoxWithSearch)
        Ui.Type(If(search Is Nothing, box, search.PopUpTextBox), text)
        ' Moving the focus to TbxDESC3, a box these tests never type into, makes the typed box
        ' lose focus so its Leave handler fills in dependent fields.
        screen.TbxDESC3.Focus()
        Ui.Pump()
    End Sub

    ' Fills line n: account, debit "1" / credit "2", weight (Nothing: the 0 the account gives), amount.
    Private Shared Sub Line(ByVal screen As GL02A, ByVal n As Integer, ByVal accNo As String, ByVal drcr As String, ByVal weight As String, ByVal amount As String)
        ' Controls.Find with True searches nested containers, because the line boxes are named by
        ' their line number. (0) throws if no such box exists.
        Type(screen, screen.Controls.Find("LueACNo" & n, True)(0), accNo)
        Type(screen, screen.Controls.Find("TbxDRCR" & n, True)(0), drcr)
        ' With weight Nothing the weight box is left alone, so it keeps whatever the account entry
        ' put there.
        If weight IsNot Nothing Then Type(screen, screen.Controls.Find("TbxWeight" & n, True)(0), weight)
        Type(screen, screen.Controls.Find("TbxAmount" & n, True)(0), amount)
    End Sub

    Private Shared Sub Header(ByVal screen As GL02A, ByVal transNo As String, ByVal day As String, ByVal ref2 As String)
        Type(screen, screen.TbxTRANS_NO, transNo)
        Type(screen, screen.TbxBOOK_DATE, day)
        Type(screen, screen.TbxREF1, "R-1")
        Type(screen, screen.TbxREF2, ref2)
    End Sub

    Private Shared Function Lines(ByVal year As Integer) As String
        ' Each line becomes its columns joined by spaces, and lines are joined by ";" in ITEM_NO
        ' order. A year with no lines gives "".
        Return String.Join(";", Db.Rows(" ", "SELECT ITEM_NO, ACC_NO, SECT_NO, DEBIT_CREDIT, WEIGHT, AMOUNT FROM GL_JOURNAL_ITEM WHERE BOOK_YEAR = @p0 ORDER BY ITEM_NO", year))
    End Function

    <Fact>
    Public Sub AddSavesHeaderAndLinesAndPreviewsTheVoucher()
        Setup(2045, 3)
        Dim debit, credit, weight As Object
        Dim preview As String = ""
        Dim tab As Integer
        Dim last As String = ""
        Ui.Run(Sub()
                   Dim screen = OpenJournal("A")
                   Try
                       ' The voucher number is typed in lower case and stored as GJ4501. The REF2
                       ' text 15/03/2045 is stored as the date 2045-03-15.
                       Header(screen, "gj4501", "15", "15/03/2045")
                       Type(screen, screen.TbxDESC1, "opening")
                       ' Debit 300.50 equals credit 100.50 + 200 = 300.50. The weights add up to 2
                       ' + 1 + 0 = 3.
                       Line(screen, 1, "51101", "1", "2", "300.50")
                       Line(screen, 2, "52101", "2", "1", "100.50")
                       ' line 3 stays empty: it counts in no total and is not saved
                       Line(screen, 4, "51102", "2", Nothing, "200")
                       debit = screen.TbxTOTAL_DEBIT.EditValue
                       credit = screen.TbxTOTAL_CREDIT.EditValue
                       weight = screen.TbxTotalWeight.EditValue
                       ' After the save, the screen switches to tab 1, the preview tab, and shows
                       ' the saved number in TbxTRANS_NO_LAST.
                       screen.BtnSave.PerformClick()
                       tab = screen.XtraTabControl1.SelectedTabPageIndex
                       last = screen.TbxTRANS_NO_LAST.Text
                       preview = screen.CrystalReportViewer1.Text
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(300.5D, debit)
        Assert.Equal(300.5D, credit)
        Assert.Equal(3D, weight)
        Assert.Equal(New String() {Saved}, Ui.Messages.ToArray())
        Assert.Equal("M|2045|3|7|GJ4501|15|R-1|2045-03-15|opening|TESTER",
                     Db.Scalar("SELECT BRANCH_CODE || '|' || BOOK_YEAR || '|' || BOOK_MONTH || '|' || BOOK_NO || '|' || TRANS_NO || '|' || BOOK_DATE || '|' || REF1 || '|' || REF2 || '|' || DESC1 || '|' || USER_ID FROM GL_JOURNAL_HEADER WHERE BOOK_YEAR = @p0", 2045))
        Assert.Equal("1 51101 00 1 2.00 300.50;2 52101 00 2 1.00 100.50;4 51102 00 2 0.00 200.00", Lines(2045))
        Assert.Equal("GJ4501", last)
        Assert.Equal(1, tab)
        ' The viewer's Text lists the report file and then each parameter as "name = value", one
        ' per line.
        Assert.Equal(String.Join(vbCrLf, "GL02A_Report.rpt", "P_DISPLAY_1 = VOUCHER NO.", "P_DISPLAY_2 = REF. NO.", "P_DISPLAY_3 = REF. DATE",
                                 "P_TRANS_NO = GJ4501", "P_BOOK_YEAR = 2045", "P_BOOK_MONTH = 3"), preview)
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedVoucherWithoutTheRemovedLine()
        Setup(2046, 5)
        ' The voucher has 100 on the debit side against 60 + 40 on the credit side.
        Voucher(2046, 5, "GJ4601", "51101", "1", 100D, "52101", "2", 60D, "51102", "2", 40D)
        Dim loaded As String = ""
        Ui.Run(Sub()
                   Dim screen = OpenJournal("U")
                   Try
                       ' In mode "U", typing an existing number loads that voucher. Its line-3
                       ' fields are read before anything is changed.
                       Type(screen, screen.TbxTRANS_NO, "GJ4601")
                       loaded = screen.LueACNo3.Text & " " & screen.TbxAccName3.Text & " " & screen.TbxAmount3.Text & " " & screen.TbxREF2.Text
                       Type(screen, screen.LueACNo3, "")
                       Type(screen, screen.TbxAmount2, "100")
                       Type(screen, screen.TbxDESC1, "changed")
                       screen.BtnSave.PerformClick()
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal("51102 Bank 40.00 15/05/2046", loaded)
        Assert.Equal(New String() {Saved}, Ui.Messages.ToArray())
        ' The remaining lines keep their numbers 1 and 2. Their weights are 0.00 because the
        ' seeded lines had WEIGHT 0.
        Assert.Equal("1 51101 00 1 0.00 100.00;2 52101 00 2 0.00 100.00", Lines(2046))
        Assert.Equal("changed", Db.Scalar("SELECT DESC1 FROM GL_JOURNAL_HEADER WHERE BOOK_YEAR = @p0", 2046))
    End Sub

    <Fact>
    Public Sub EditFindsTheVoucherTypedInAnotherLetterCase()
        Setup(2044, 4)
        Voucher(2044, 4, "JV-0001", "51101", "1", 70D, "52101", "2", 70D)
        Dim found As String = ""
        Ui.Run(Sub()
                   Dim screen = OpenJournal("U")
                   Try
                       ' The lookup matches the stored JV-0001 even when the number is typed in
                       ' lower case. The box then shows the stored letter case.
                       Type(screen, screen.TbxTRANS_NO, "jv-0001")
                       found = screen.TbxTRANS_NO.Text & " " & screen.LueACNo2.Text & " " & screen.TbxAmount2.Text
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Empty(Ui.Messages)
        Assert.Equal("JV-0001 52101 70.00", found)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheVoucherButNotInALockedMonth()
        Setup(2047, 7)
        Voucher(2047, 7, "GJ4701", "51101", "1", 10D, "52101", "2", 10D)
        ' The month is locked after the voucher exists and before the screen opens, so the first
        ' delete attempt meets the lock.
        Db.LockMonth(2047, 7)
        Dim kept As Object = Nothing
        Ui.Run(Sub()
                   Dim screen = OpenJournal("U")
                   Try
                       Type(screen, screen.TbxTRANS_NO, "GJ4701")
                       ' The first click asks for confirmation, then reports the lock and deletes
                       ' nothing. Both lines are still counted just after.
                       screen.BtnDel.PerformClick()
                       kept = Db.Scalar("SELECT count(*) FROM GL_JOURNAL_ITEM WHERE BOOK_YEAR = @p0", 2047)
                       ' The lock row is removed directly while the screen stays open. The second
                       ' click therefore asks again and then deletes both the header and its
                       ' lines.
                       Db.Exec("DELETE FROM GL_YEARMONTH_LOCK WHERE LOCK_YEAR = @p0", 2047)
                       screen.BtnDel.PerformClick()
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(2L, Convert.ToInt64(kept))
        ' Each of the two delete clicks produces two messages: the question first, then the
        ' outcome.
        Assert.Equal(4, Ui.Messages.Count)
        Assert.Equal("ต้องการลบข้อมูลนี้ใช่หรือไม่?", Ui.Messages(0))
        Assert.Contains("บัญชีเดือน/ปี นี้ถูก Lock แล้ว", Ui.Messages(1))
        Assert.Equal("ลบข้อมูลเรียบร้อยแล้ว", Ui.Messages(3))
        Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT count(*) FROM GL_JOURNAL_HEADER WHERE BOOK_YEAR = @p0", 2047)))
        Assert.Equal("", Lines(2047))
    End Sub

    <Fact>
    Public Sub SaveRefusesAnUnbalancedVoucherAnIncompleteLineAndALockedMonth()
        Setup(2048, 2)
        Ui.Run(Sub()
                   Dim screen = OpenJournal("A")
                   Try
                       ' The month is 2048/2, the day is 3 and REF2 is left empty.
                       Header(screen, "GJ4801", "3", "")
                       Line(screen, 1, "51101", "1", Nothing, "100")
                       Line(screen, 2, "52101", "2", Nothing, "90")
                       ' A debit of 100 against a credit of 90 is refused with the balance
                       ' message, and the debit total turns MistyRose.
                       screen.BtnSave.PerformClick()
                       Assert.Equal(Color.MistyRose, screen.TbxTOTAL_DEBIT.BackColor)

                       ' balanced, but line 3 has no side and no amount
                       Type(screen, screen.TbxAmount2, "100")
                       Type(screen, screen.LueACNo3, "51102")
                       screen.BtnSave.PerformClick()

                       ' complete, but the month is locked meanwhile
                       Type(screen, screen.LueACNo3, "")
                       ' The lock is added after the screen was opened, so the check happens at
                       ' save time and not when the screen opens.
                       Db.LockMonth(2048, 2)
                       screen.BtnSave.PerformClick()
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(New String() {"ผลลัพธ์ TOTAL DEBIT กับ TOTAL CREDIT ต้องเท่ากันเสมอ", "กรุณากรอกข้อมูลในแถวให้ครบถ้วน", "บัญชีเดือน/ปี นี้ถูก Lock แล้ว"}, Ui.Messages.ToArray())
        ' None of the three refused saves wrote a header or a line.
        Assert.Equal(0L, Convert.ToInt64(Db.Scalar("SELECT count(*) FROM GL_JOURNAL_HEADER WHERE BOOK_YEAR = @p0", 2048)))
        Assert.Equal("", Lines(2048))
    End Sub

    <Fact>
    Public Sub ClearResetsTheWarningColourOfBothTotals()
        Setup(2048, 2)
        Dim colours As String = ""
        Ui.Run(Sub()
                   Dim screen = OpenJournal("A")
                   Try
                       ' A single debit line of 100 against a credit of 0 turns both totals
                       ' MistyRose at once. Clear then sets both back to White.
                       Line(screen, 1, "51101", "1", Nothing, "100")
                       colours = screen.TbxTOTAL_DEBIT.BackColor.Name & " " & screen.TbxTOTAL_CREDIT.BackColor.Name
                       screen.BtnClear.PerformClick()
                       colours &= " " & screen.TbxTOTAL_DEBIT.BackColor.Name & " " & screen.TbxTOTAL_CREDIT.BackColor.Name
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal("MistyRose MistyRose White White", colours)
    End Sub

    <Fact>
    Public Sub AccountSearchListsPostingAccountsOfThePrefixAndTakesTheChosenOne()
        Setup(2049, 1)
        Dim shown As String = ""
        Dim chosen As String = ""
        Dim name As String = ""
        Ui.Run(Sub()
                   Dim screen = OpenJournal("A")
                   Try
                       Dim box = screen.LueACNo1
                       box.PopUpTextBox.Focus()
                       ' The prefix goes into the search box's Text, and the first Button inside
                       ' its text part opens the search grid.
                       box.Text = "511"
                       box.PopUpTextBox.Controls.OfType(Of Button)().First().PerformClick()
                       Ui.Pump()
                       ' Menu.AllControls walks GridControl1's nested controls to find the
                       ' DataGridView that holds the results.
                       Dim grid = Menu.AllControls(box.GridControl1).OfType(Of DataGridView)().First()
                       ' The account numbers are sorted so the check does not depend on the order
                       ' the grid lists them in.
                       shown = String.Join(" ", grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value.ToString()).OrderBy(Function(s) s))
                       Dim row = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(0).Value.ToString() = "51102").Index
                       DoubleClickRow(grid, row)
                       chosen = box.Text
                       screen.TbxDESC3.Focus()
                       Ui.Pump()
                       name = screen.TbxAccName1.Text
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal("51101 51102", shown)
        Assert.Equal("51102", chosen)
        Assert.Equal("Bank", name)
    End Sub

    ' A double click of the mouse on a row of a grid.
    Private Shared Sub DoubleClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' The rectangle is for the row's first cell. It is empty when the row is scrolled out of
        ' view, and the click would then miss.
        Dim cell = grid.GetCellDisplayRectangle(0, row, False)
        ' The point lies 3 pixels inside the cell's top-left corner, so hit-testing lands on that
        ' row.
        Dim at As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 3, cell.Y + 3, 0)
        ' Reflection finds the protected handler by its exact parameter type: MouseEventArgs for
        ' the mouse events and EventArgs for OnDoubleClick, which is what EventArgs.Empty's type
        ' gives.
        Dim raise = Sub(name As String, e As EventArgs) GetType(DataGridView).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(grid, New Object() {e})
        ' Pressing and releasing the mouse first makes the grid select the row under the point,
        ' and the double click then acts on that row.
        raise("OnMouseDown", at)
        raise("OnMouseUp", at)
        raise("OnDoubleClick", EventArgs.Empty)
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub ReportViewPassesPeriodBranchAndTheChosenBook()
        Setup(2049, 8)
        Dim refused, preview As String
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL02C)(Menu.Main.NavGL02C)
                   Try
                       Dim report = screen.ReportCtl1
                       ' With no book chosen, the view is refused with a required-field message
                       ' and the viewer text stays "".
                       report.BtnViewReport.PerformClick()
                       refused = report.CrystalReportViewer1.Text
                       ' Rows.Find needs a primary key on the parameter table. It is keyed by
                       ' parameter name, and "Default" holds the value the report receives.
                       CType(report.GridParameter.DataSource, DataTable).Rows.Find("BOOKNO")("Default") = "7"
                       report.BtnViewReport.PerformClick()
                       preview = report.CrystalReportViewer1.Text
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal(New String() {" Require Field : สมุดรายวัน"}, Ui.Messages.ToArray())
        Assert.Equal("", refused)
        ' The period 2049/8 comes from Setup, branch M comes from Db.Use for the main database,
        ' and the other parameters keep their defaults.
        Assert.Equal(String.Join(vbCrLf, "GL02C_Report.rpt", "BOOKYEAR = 2049", "BOOKMONTH = 8", "BRANCHCODE = M", "BOOKNO = 7",
                                 "OPTORDERBY = 1", "ORDERFROM = 0", "ORDERTO = 0", "OPTLANGUAGE = 1"), preview)
    End Sub
End Class
