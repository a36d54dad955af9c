Imports System.Text.RegularExpressions
Imports DevExpress.XtraNavBar
Imports IXVOLIN

''' <summary>
''' Drives startup and the main menu as a user would, and checks the session values that login
''' leaves in Configuration. Each dialog is answered by Ui.ModalHandler, which Ui's timer calls once
''' for each modal form it sees, so every test sets the handler after Ui.Reset and before the action
''' that opens a dialog.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LoginChecksTheUserAndFillsTheSessionFromItsRow()
        Db.Use(Db.Ev)
        ' Cleared first so that the final True can only come from this login.
        Configuration.AuthenStatus = False
        Ui.Reset()
        Ui.ModalHandler = Sub(f)
                              Dim login = CType(f, LoginForm)
                              ' The first click, with both boxes empty, gives the first expected
                              ' message; the wrong password "2223" gives the second and leaves
                              ' AuthenStatus False, so only the third click signs in.
                              login.BtnOK.PerformClick()
                              login.TbxUserID.Text = "USER2"
                              login.TbxPassword.Text = "2223"
                              login.BtnOK.PerformClick()
                              Assert.False(Configuration.AuthenStatus)
                              login.TbxPassword.Text = "2222"
                              login.BtnOK.PerformClick()
                          End Sub
        Ui.Run(Sub()
                   Using login As New LoginForm()
                       login.ShowDialog()
                   End Using
               End Sub)
        Assert.Equal(New String() {"กรุณากรอกรหัสผู้ใช้", "รหัสผู้ใช้หรือรหัสผ่านไม่ถูกต้อง"}, Ui.Messages.ToArray())
        Assert.True(Configuration.AuthenStatus)
        ' Level "2" and branch "E" come from USER2's row in the Db.Ev data, not from anything
        ' typed.
        Assert.Equal("USER2", Configuration.LoginUser)
        Assert.Equal("2", Configuration.LoginLevel)
        Assert.Equal("E", Configuration.CF_ACC_BRANCH_CODE)
    End Sub

    <Fact>
    Public Sub StartWithALevelThreeUserHidesProcessingAndLock()
        Ui.Reset()
        ' Showing the menu opens the server picker and then the login, both modal, so one handler
        ' tells them apart by type; any other modal form would fail the cast.
        Ui.ModalHandler = Sub(f)
                              If TypeOf f Is SelectServerForm Then
                                  Dim picker = CType(f, SelectServerForm)
                                  picker.ServerListBox.SelectedIndex = 0
                                  picker.BtnSelect.PerformClick()
                              Else
                                  Dim login = CType(f, LoginForm)
                                  ' Set before OK so that the login query goes to the database
                                  ' this run uses.
                                  Configuration.CFDataSource = Db.DataSource ' the picked server, on the port this run's stand-in uses
                                  login.TbxUserID.Text = "USER3"
                                  login.TbxPassword.Text = "3333"
                                  login.BtnOK.PerformClick()
                              End If
                          End Sub
        Ui.Run(Sub()
                   Dim menu = IXVOLIN.Tests.Menu.Main
                   Try
                       menu.Show()
                       Assert.Contains("[ " & Configuration.CFDescription & " ]", menu.Text)
                       Assert.Contains("UserID:USER3", menu.LblUserName.Text)
                       ' For a level-3 user the groups T2G1, T2G3 and T3G2 are hidden while T2G2
                       ' stays visible.
                       Assert.False(menu.NavBarT2G1.Visible)
                       Assert.False(menu.NavBarT2G3.Visible)
                       Assert.False(menu.NavBarT3G2.Visible)
                       Assert.True(menu.NavBarT2G2.Visible)
                   Finally
                       menu.Close()
                   End Try
               End Sub)
        Assert.Equal("LORROZA_ACCOUNT", Configuration.CFDatabase)
        Assert.Equal("3", Configuration.LoginLevel)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub EveryMenuLinkOpensTheScreenItNames()
        Db.Use(Db.Main)
        Ui.Reset()
        Dim wrong As New List(Of String)
        Ui.Run(Sub()
                   ' Captions are taken once, before the groups are expanded, so an item with no
                   ' link at this point is skipped below.
                   Dim links = AllControls(IXVOLIN.Tests.Menu.Main).OfType(Of LinkLabel)().Select(Function(l) l.Text).ToList()
                   Dim bars = AllControls(IXVOLIN.Tests.Menu.Main).OfType(Of NavBarControl)().ToList()
                   For Each group As NavBarGroup In bars.SelectMany(Function(b) b.Groups.Cast(Of NavBarGroup)())
                       group.Expanded = True
                   Next
                   For Each item As NavBarItem In bars.SelectMany(Function(b) b.Items.Cast(Of NavBarItem)())
                       If Not item.Visible OrElse Not links.Contains(item.Caption) Then Continue For
                       ' A caption such as "[GL05A] ..." gives "GL05A"; a caption with no
                       ' bracketed code gives "".
                       Dim code As String = Regex.Match(item.Caption, "\[(\w+)\]").Groups(1).Value
                       Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                       Dim opened As New List(Of Form)
                       ' Modal screens are closed as soon as they are seen, so ClickLink returns;
                       ' non-modal ones are found next as the forms that were not open before the
                       ' click.
                       Ui.ModalHandler = Sub(f)
                                             opened.Add(f)
                                             f.Close()
                                         End Sub
                       ClickLink(item)
                       Ui.Pump()
                       opened.AddRange(Application.OpenForms.Cast(Of Form)().Except(before))
                       ' The GL02B item counts as right when it opens a form of type GL02A.
                       If Not opened.Any(Function(f) f.GetType().Name = If(code = "GL02B", "GL02A", code)) Then wrong.Add(item.Caption)
                       For Each f In opened
                           f.Close()
                       Next
                       Ui.Pump()
                       ' Once its screens are closed, the item must be enabled again.
                       If Not item.Enabled Then wrong.Add(item.Caption & " stays disabled")
                   Next
               End Sub)
        Assert.Empty(wrong)
    End Sub
End Class
