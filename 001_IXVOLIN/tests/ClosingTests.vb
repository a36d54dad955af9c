Imports System.Data.SqlClient
Imports IXVOLIN

''' <summary>
''' Period closing: GL03 (month-end), GL06 (year-end) and GL06B (opening balance), each through its
''' screen as the main menu opens it, in the years 2055 .. 2059.
''' </summary>
Public Class ClosingTests
    ''' <summary>
    ''' The message GL03 and GL06 show when they finish; it is compared with the last message only.
    ''' </summary>
    Private Const Done As String = "ดำเนินการเรียบร้อยแล้ว"
    ''' <summary>
    ''' The text GL03 shows when the GL03 close flag is held by another session. It is compared
    ''' whole, line break included.
    ''' </summary>
    Private Const Busy As String = "มีผู้ใช้บางคนกำลังดำเนินการประมวลผลอยู่, โปรดรอคอยหรือดำเนินการ Reset Closing Flag" & vbCrLf & _
                                   "Some User is Processing, Please Wait or Reset Closing Flag."

    ' A chart line: type "0" posting (debit side), else a head line.
    Private Shared Sub Account(ByVal year As Integer, ByVal accNo As String, ByVal name As String, Optional ByVal type As String = "0")
        ' @p2 fills both the Thai and the English name. ACC_BALANCE is '1' for a posting line and
        ' '0' for a head line, and ACC_LEVEL is always '1'.
        Db.Exec("INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, ACC_BALANCE, ACC_LEVEL, USER_ID, UPDATE_DATE) " & _
                "VALUES (@p0, @p1, @p2, @p2, @p3, @p4, '1', 'T', getdate())", year, accNo, name, type, If(type = "0", "1", "0"))
    End Sub

    ' One line of a general journal voucher of branch M: "1" debit, "2" credit.
    Private Shared Sub Line(ByVal year As Integer, ByVal month As Integer, ByVal trans As String, ByVal item As Integer,
                            ByVal accNo As String, ByVal dc As String, ByVal amount As Decimal)
        ' Every line goes into book 7 with BOOK_DATE '1', section '00' and weight 0. Callers pair
        ' each debit with an equal credit.
        Db.Exec("INSERT INTO GL_JOURNAL_ITEM (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO, BOOK_DATE, ACC_NO, SECT_NO, DEBIT_CREDIT, WEIGHT, AMOUNT, USER_ID, UPDATE_DATE) " & _
                "VALUES ('M', @p0, @p1, 7, @p2, @p3, '1', @p4, '00', @p5, 0, @p6, 'T', getdate())", year, month, trans, item, accNo, dc, amount)
    End Sub

    ' A balance column (AC00 .. AC12) of branch M; Nothing when the account has no row.
    Private Shared Function Ac(ByVal year As Integer, ByVal column As String, ByVal accNo As String) As Object
        ' The column name is joined into the SQL text, so pass only AC00..AC12. Use Ac rather than
        ' Amount where a missing row must be told apart from a value.
        Return Db.Scalar("SELECT " & column & " FROM GL_CHART_DATA WHERE BRANCH_CODE = 'M' AND ACC_YEAR = @p0 AND ACC_NO = @p1", year, accNo)
    End Function

    Private Shared Function Amount(ByVal year As Integer, ByVal column As String, ByVal accNo As String) As Decimal
        Return CDec(Ac(year, column, accNo))
    End Function

    Private Shared Function Locked(ByVal year As Integer, ByVal month As Integer) As Boolean
        ' A missing lock row gives an empty string, so only a GL_LOCK_FLAG of '*' counts as
        ' locked.
        Return "*" = CStr(If(Db.Scalar("SELECT GL_LOCK_FLAG FROM GL_YEARMONTH_LOCK WHERE LOCK_YEAR = @p0 AND LOCK_MONTH = @p1", year, month), ""))
    End Function

    ' The working period as GL00 sets it, then Process on GL03 opened from the menu.
    Private Shared Sub RunGL03(ByVal month As Integer, ByVal year As Integer)
        ' The globals are set before the screen opens, because GL03 takes its period from them.
        ' PerformClick runs Process on Ui.Run's thread, and Close always follows in Finally.
        GlobalFunction.ACC_MONTH = month
        GlobalFunction.ACC_YEAR = year
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL03)(Menu.Main.NavGL03)
                   Try
                       screen.BtnProcess.PerformClick()
                   Finally
                       screen.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub MonthEndPostsEachAccountsNetAndLocksTheMonth()
        Db.Use(Db.Main)
        Db.ClearYear(2055)
        Account(2055, "110001", "เงินสด")
        Account(2055, "410001", "รายได้จากการขาย")
        Account(2055, "610001", "ค่าใช้จ่าย")
        ' Month 2 is locked before month 3 is processed.
        Db.LockMonth(2055, 2)
        Line(2055, 3, "GJ001", 1, "110001", "1", 1000D)
        Line(2055, 3, "GJ001", 2, "410001", "2", 1000D)
        Line(2055, 3, "GJ002", 1, "610001", "1", 300D)
        Line(2055, 3, "GJ002", 2, "110001", "2", 300D)
        ' GJ003 belongs to month 4 and must not reach AC03.
        Line(2055, 4, "GJ003", 1, "110001", "1", 50D)
        Line(2055, 4, "GJ003", 2, "410001", "2", 50D)
        Ui.Reset()

        RunGL03(3, 2055)

        Assert.Equal(Done, Ui.Messages.Last())
        ' Each AC column holds that month's net, debits less credits: cash 1000 - 300 = 700,
        ' revenue 0 - 1000 = -1000, expense 300.
        Assert.Equal(700D, Amount(2055, "AC03", "110001"))
        Assert.Equal(-1000D, Amount(2055, "AC03", "410001"))
        Assert.Equal(300D, Amount(2055, "AC03", "610001"))
        ' Month 4's entry stays unposted because only month 3 ran.
        Assert.Equal(0D, Amount(2055, "AC04", "110001"))
        ' The processed month is locked and the next one is not.
        Assert.True(Locked(2055, 3))
        Assert.False(Locked(2055, 4))
    End Sub

    ' Another user's close in progress, and a close that the procedure refuses, leave nothing changed
    ' and the flag free; once done, the month cannot be processed again.
    <Fact>
    Public Sub MonthEndRefusalsChangeNothing()
        Db.Use(Db.Main)
        Db.ClearYear(2056)
        Account(2056, "110001", "เงินสด")
        Account(2056, "410001", "รายได้จากการขาย")
        Db.LockMonth(2056, 4)
        Line(2056, 5, "GJ001", 1, "110001", "1", 800D)
        Line(2056, 5, "GJ001", 2, "410001", "2", 800D)
        ' Makes sure a GL03 row exists in GL_CLOSE_FLAG for CLOSE_FLAG_LOCK to take, without
        ' adding a second one on a rerun.
        Db.Exec("INSERT INTO GL_CLOSE_FLAG (SCREEN_CODE) SELECT 'GL03' WHERE NOT EXISTS (SELECT 1 FROM GL_CLOSE_FLAG WHERE SCREEN_CODE = 'GL03')")
        Ui.Reset()

        Using other As New SqlConnection(Configuration.GetSqlConnString())
            other.Open()
            ' The flag is taken inside an open transaction on a second connection. It stays held
            ' while GL03 runs and is released by the Rollback.
            Dim tr As SqlTransaction = other.BeginTransaction()
            Dim cm As SqlCommand = other.CreateCommand()
            cm.Transaction = tr
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "[CLOSE_FLAG_LOCK]"
            cm.Parameters.AddWithValue("@P_SCREEN_CODE", "GL03")
            cm.Parameters.AddWithValue("@P_USER_ID", "OTHER")
            cm.Parameters.Add("@OUT_IS_OK", SqlDbType.VarChar, 1).Direction = ParameterDirection.Output
            cm.ExecuteNonQuery()
            ' "Y" means this connection holds the flag, so GL03 must find it busy.
            Assert.Equal("Y", cm.Parameters("@OUT_IS_OK").Value)
            RunGL03(5, 2056)
            tr.Rollback()
        End Using
        Assert.Equal(Busy, Ui.Messages.Last())
        ' The refused run wrote no AC05 row and set no lock.
        Assert.Null(Ac(2056, "AC05", "110001"))
        Assert.False(Locked(2056, 5))

        ' 999999 is not in the 2056 chart. GL03 must stop with a message naming it and still write
        ' nothing.
        Line(2056, 5, "GJ002", 1, "999999", "1", 1D)
        Line(2056, 5, "GJ002", 2, "410001", "2", 1D)
        Ui.Reset()
        RunGL03(5, 2056)
        Assert.Contains("999999", Ui.Messages.Last())
        Assert.Null(Ac(2056, "AC05", "110001"))
        Assert.False(Locked(2056, 5))

        ' With the bad voucher gone, the same month closes and cash gets AC05 = 800.
        Db.Exec("DELETE FROM GL_JOURNAL_ITEM WHERE BOOK_YEAR = 2056 AND TRANS_NO = 'GJ002'")
        RunGL03(5, 2056)
        Assert.Equal(Done, Ui.Messages.Last())
        Assert.Equal(800D, Amount(2056, "AC05", "110001"))

        ' AC05 is set to 1 for every account so a second posting would show.
        Db.Exec("UPDATE GL_CHART_DATA SET AC05 = 1 WHERE ACC_YEAR = 2056")
        Ui.Reset()
        ' The month is now locked, so the rerun is refused with a message that writes the month as
        ' 05, and AC05 keeps the 1.
        RunGL03(5, 2056)
        Assert.Equal("เดือน 05 - ปี 2056 มีการล็อคข้อมูลแล้ว (อาจจะมีการประมวลผลสิ้นเดือนแล้ว)" & vbCrLf & _
                     "ไม่สามารถประมวลผลเดือนนี้ได้ ต้องดำเนินการปลดล็อคก่อน", Ui.Messages.Last())
        Assert.Equal(1D, Amount(2056, "AC05", "110001"))
    End Sub

    <Fact>
    Public Sub YearEndCarriesTheChartAndClosingBalancesForward()
        Db.Use(Db.Main)
        ' Clears both the year being closed and the next year, which the close writes into.
        Db.ClearYear(2057, 2058)
        Account(2057, "100000", "สินทรัพย์", "1")
        Account(2057, "110001", "เงินสด")
        Account(2057, "410001", "รายได้จากการขาย")
        ' The columns left out stay unset. The 2058 opening is AC00 plus the months: 500 + 700 -
        ' 200 = 1000 for cash and -500 - 700 + 200 = -1000 for revenue.
        Db.Exec("INSERT INTO GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO, AC00, AC03, AC12) VALUES ('M', 2057, '110001', 500, 700, -200)")
        Db.Exec("INSERT INTO GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO, AC00, AC03, AC12) VALUES ('M', 2057, '410001', -500, -700, 200)")
        ' Months 11 and 12 are locked before the year-end run.
        Db.LockMonth(2057, 11)
        Db.LockMonth(2057, 12)
        GlobalFunction.ACC_MONTH = 12
        GlobalFunction.ACC_YEAR = 2057
        Ui.Reset()

        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL06)(Menu.Main.NavGL06)
                   Try
                       screen.BtnProcess.PerformClick()
                   Finally
                       screen.Close()
                   End Try
               End Sub)

        Assert.Equal(Done, Ui.Messages.Last())
        Assert.Equal(New String() {"100000|สินทรัพย์|1", "110001|เงินสด|0", "410001|รายได้จากการขาย|0"},
                     Db.Rows("|", "SELECT ACC_NO, ACC_NAME_THA, ACC_TYPE FROM GL_CHART WHERE ACC_YEAR = 2058 ORDER BY ACC_NO"))
        ' The head line has no 2057 data and reads as 0 in 2058.
        Assert.Equal(0D, Amount(2058, "AC00", "100000"))
        Assert.Equal(1000D, Amount(2058, "AC00", "110001"))
        Assert.Equal(-1000D, Amount(2058, "AC00", "410001"))
    End Sub

    <Fact>
    Public Sub OpeningBalanceIsLookedUpAndSaved()
        Db.Use(Db.Main)
        Db.ClearYear(2059)
        Account(2059, "159059", "ลูกหนี้")
        ' The stored opening balance, 100, is what the screen must show as the old amount.
        Db.Exec("INSERT INTO GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO, AC00) VALUES ('M', 2059, '159059', 100)")
        GlobalFunction.ACC_YEAR = 2059
        Ui.Reset()
        Dim name As String = Nothing, old As String = Nothing

        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL06B)(Menu.Main.navGL06B)
                   Try
                       Ui.Type(screen.tbxAccNo, "159059")
                       ' Moving focus to the new-amount box and pumping lets the account lookup
                       ' fill in the name and the old amount.
                       screen.tbxNewAmt.Focus()
                       Ui.Pump()
                       name = screen.tbxAccName.Text
                       old = screen.tbxOldAmt.Text
                       ' A negative amount with decimals must land in AC00 as typed.
                       screen.tbxNewAmt.Text = "-2500.50"
                       screen.btnSave.PerformClick()
                   Finally
                       screen.Close()
                   End Try
               End Sub)

        Assert.Equal("ลูกหนี้", name)
        ' The old amount is parsed with the invariant culture, so the screen's text must use a dot
        ' as its decimal separator.
        Assert.Equal(100D, Decimal.Parse(old, Globalization.CultureInfo.InvariantCulture))
        ' Exactly one message is expected, the save confirmation.
        Assert.Equal(New String() {"บันทึกข้อมูลเรียบร้อย"}, Ui.Messages.ToArray())
        Assert.Equal(-2500.5D, Amount(2059, "AC00", "159059"))
    End Sub
End Class
