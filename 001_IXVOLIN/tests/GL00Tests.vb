Imports IXVOLIN

Public Class GL00Tests
    <Fact>
    Public Sub SavedPeriodIsStoredAndShownInTheMenu()
        Db.Use(Db.Main)
        Ui.Reset()
        Ui.ModalHandler = Sub(f)
                              Dim screen = CType(f, GL00)
                              screen.TbxNewMonth.Text = "7"
                              screen.TbxNewYear.Text = "2030"
                              screen.BtnSave.PerformClick()
                          End Sub
        Ui.Run(Sub() Menu.ClickLink(Menu.Main.NavGL00))
        Assert.Equal(7, GlobalFunction.ACC_MONTH)
        Assert.Equal(2030, GlobalFunction.ACC_YEAR)
        Assert.Equal("7", Menu.Main.AcMonthYear1.LblMonth.Text)
        Assert.Equal("2030", Menu.Main.AcMonthYear1.LblYear.Text)
        Assert.Equal("7|2030", Db.Scalar("SELECT dbo.GET_CURRENT_MONTH() || '|' || dbo.GET_CURRENT_YEAR()"))
        Assert.Empty(Ui.Messages)
    End Sub
End Class
