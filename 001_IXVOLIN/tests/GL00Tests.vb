Imports IXVOLIN

''' <summary>
''' Drives the working-period screen through its menu link and checks that the new month and year
''' reach GlobalFunction, the menu's label and the database.
''' </summary>
Public Class GL00Tests
    <Fact>
    Public Sub SavedPeriodIsStoredAndShownInTheMenu()
        Db.Use(Db.Main)
        Ui.Reset()
        ' The menu link opens GL00 modally, so this handler answers the dialog. It types month 7
        ' and year 2030, then clicks Save.
        Ui.ModalHandler = Sub(f)
                              Dim screen = CType(f, GL00)
                              screen.TbxNewMonth.Text = "7"
                              screen.TbxNewYear.Text = "2030"
                              screen.BtnSave.PerformClick()
                          End Sub
        Dim shown As String = ""
        Ui.Run(Sub()
                   Menu.ClickLink(Menu.Main.NavGL00)
                   shown = Menu.Main.AcMonthYear1.LblMonth.Text & "/" & Menu.Main.AcMonthYear1.LblYear.Text
               End Sub)
        Assert.Equal(7, GlobalFunction.ACC_MONTH)
        Assert.Equal(2030, GlobalFunction.ACC_YEAR)
        Assert.Equal("7/2030", shown)
        ' The period is also stored on the server, and the two database functions read back the
        ' same month and year that were saved.
        Assert.Equal("7|2030", Db.Scalar("SELECT dbo.GET_CURRENT_MONTH() || '|' || dbo.GET_CURRENT_YEAR()"))
        ' A successful save here shows no message box at all.
        Assert.Empty(Ui.Messages)
    End Sub
End Class
