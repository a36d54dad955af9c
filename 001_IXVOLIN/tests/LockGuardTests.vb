Imports IXVOLIN

''' <summary>
''' Checks the shared month-lock guard in Configuration against a lock row inserted directly into
''' GL_YEARMONTH_LOCK.
''' </summary>
Public Class LockGuardTests
    <Fact>
    Public Sub CheckMonthYearRefusesOnlyALockedMonth()
        Db.Use(Db.Main)
        ' Clears the year's lock rows, so only month 4 of 2031 is locked.
        Db.Exec("DELETE FROM GL_YEARMONTH_LOCK WHERE LOCK_YEAR = @p0", 2031)
        Db.LockMonth(2031, 4)
        Ui.Reset()
        Dim locked, open As Boolean
        Ui.Run(Sub()
                   ' The arguments are month then year. A locked month returns False and shows one
                   ' message naming that month and year.
                   locked = Configuration.checkMonthYear(4, 2031)
                   ' Month 5 has no lock row, so the guard returns True and adds no message.
                   open = Configuration.checkMonthYear(5, 2031)
               End Sub)
        Assert.False(locked)
        Assert.True(open)
        Assert.Equal(New String() {"เดือน 4 - ปี 2031 มีการล็อกข้อมูลสำหรับประมวลผลแล้ว" & vbCrLf & "ไม่สามารถแก้ไขได้"}, Ui.Messages.ToArray())
    End Sub
End Class
