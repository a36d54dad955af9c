Imports IXVOLIN

''' <summary>
''' The nine report screens built on ReportCtl ([GL05A]..[GL05G], [GL07B], [GL17G]): the grid its Load
''' fills from the ReportParameterList resource and the screen's defaults, and what VIEW REPORT hands
''' the Crystal viewer (its text: the report's name, then "name = value" per parameter).
''' </summary>
Public Class ReportCtlTests
    Private Const Year As Integer = 2062
    Private Const Month As Integer = 11

    Private Shared Function Grid(ByVal ctl As ReportCtl) As DataGridView
        Return Menu.AllControls(ctl.GridParameter).OfType(Of DataGridView)().First()
    End Function

    ' The values the grid's "Default" column shows, top to bottom.
    Private Shared Function Shown(ByVal ctl As ReportCtl) As String()
        Dim g = Grid(ctl)
        Dim col = g.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = "Default").Index
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToArray()
    End Function

    ' Types a value into the "Default" cell of the row captioned paramName, as a user does, and
    ' leaves the cell.
    Private Shared Sub Type(ByVal ctl As ReportCtl, ByVal paramName As String, ByVal value As String)
        Dim row = Grid(ctl).Rows.Cast(Of DataGridViewRow)().First(Function(r) CType(r.DataBoundItem, DataRowView)("Param_Name").ToString() = paramName).Index
        Ui.EditCell(ctl.GridParameter, row, "Default").EditingControl.Text = value
        ctl.BtnViewReport.Focus()
        Ui.Pump()
    End Sub

    Private Shared Function Lines(ByVal reportName As String, ByVal ParamArray pairs() As String) As String
        Return String.Join(vbCrLf, {reportName}.Concat(pairs))
    End Function

    ' The viewer's text for a GL05x screen with the given period on branch E.
    Private Shared Function Gl05(ByVal y As String, ByVal m As String, ByVal id As String, ByVal ParamArray extra() As String) As String
        Return Lines(id & "_Report.rpt", {"@YEAR = " & y, "@BMONTH = " & m, "@EMONTH = " & m, "@BRANCH_CODE = E", "Language = 1"}.Concat(extra).Concat({"ReportID = " & id}).ToArray())
    End Function

    <Fact>
    Public Sub EachReportScreenLoadsItsRowsAndHandsThemToTheViewer()
        Db.Use(Db.Ev)
        GlobalFunction.ACC_YEAR = Year
        GlobalFunction.ACC_MONTH = Month
        Ui.Reset()
        Dim y = Year.ToString(), m = Month.ToString()
        ' The menu is reached on the UI thread only: My.Forms keeps one MainMenu per thread.
        Ui.Run(Sub()
                   Dim nav = Menu.Main
                   Dim cases = New List(Of Tuple(Of DevExpress.XtraNavBar.NavBarItem, String(), String)) From {
                       Tuple.Create(nav.NavGL05A, {y, m, m, "E", "1", "1"}, Gl05(y, m, "GL05A", "TYPE = 1")),
                       Tuple.Create(nav.NavGL05B, {y, m, m, "E", "1"}, Gl05(y, m, "GL05B")),
                       Tuple.Create(nav.NavGL05C, {y, m, m, "E", "1"}, Gl05(y, m, "GL05C")),
                       Tuple.Create(nav.NavGL05D, {y, m, m, "E", "1"}, Gl05(y, m, "GL05D")),
                       Tuple.Create(nav.NavGL05E, {y, m, m, "E", "1"}, Gl05(y, m, "GL05E")),
                       Tuple.Create(nav.NavGL05F, {y, m, m, "E", "1"}, Gl05(y, m, "GL05F")),
                       Tuple.Create(nav.NavGL05G, {y, m, "E", "", "", "1"},
                                    Lines("GL05G_Report.rpt", "BOOKYEAR = " & y, "BOOKMONTH = " & m, "BRANCHCODE = E", "ACCNOFROM = 0", "ACCNOTO = 0", "OPTLANGUAGE = 1")),
                       Tuple.Create(nav.NavGL07B, {y, "", ""},
                                    Lines("GL07B_Report.rpt", "ACCYEAR = " & y, "ACCNOFROM = 0", "ACCNOTO = 0")),
                       Tuple.Create(nav.NavGL17G, {y, "E", "", "", "1"},
                                    Lines("GL17G_Report.rpt", "@BOOK_YEAR = " & y, "@BRANCHCODE = E", "@ACCNOFROM = 0", "@ACCNOTO = 0", "OPTLANGUAGE = 1"))}
                   For Each c In cases
                       Dim screen = Menu.Open(Of Form)(c.Item1)
                       Try
                           Dim ctl = Menu.AllControls(screen).OfType(Of ReportCtl)().Single()
                           Assert.Equal(c.Item2, Shown(ctl))
                           ctl.BtnViewReport.PerformClick()
                           Assert.Equal(c.Item3, ctl.CrystalReportViewer1.Text)
                       Finally
                           screen.Close()
                       End Try
                   Next
               End Sub)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub ViewReportRefusesBadValuesAndSendsAChangedOne()
        Db.Use(Db.Main)
        GlobalFunction.ACC_YEAR = Year
        GlobalFunction.ACC_MONTH = Month
        Ui.Reset()
        Dim viewer As String() = New String(3) {}
        Ui.Run(Sub()
                   Dim screen = Menu.Open(Of GL05A)(Menu.Main.NavGL05A)
                   Try
                       Dim ctl = screen.ReportCtl1
                       ' A required value left empty.
                       Type(ctl, "รหัสสาขาบัญชี", "")
                       ctl.BtnViewReport.PerformClick()
                       viewer(0) = ctl.CrystalReportViewer1.Text
                       ' A month outside 1..12 (CLEAR first puts the defaults back).
                       ctl.BtnClear.PerformClick()
                       Type(ctl, "ถึงเดือน", "13")
                       ctl.BtnViewReport.PerformClick()
                       viewer(1) = ctl.CrystalReportViewer1.Text
                       ' A changed value within its range reaches the report.
                       Type(ctl, "ถึงเดือน", "12")
                       ctl.BtnViewReport.PerformClick()
                       viewer(2) = ctl.CrystalReportViewer1.Text
                       ' No shipped report has a date parameter: the date rule is reached by giving the
                       ' screen's ReportCtl its own table with one "Date" row added.
                       Dim dt = ctl.InitParameterTable("GL05A")
                       Dim r = dt.NewRow()
                       r("report_id") = "GL05A" : r("param_no") = "7" : r("Param_id") = "ASOFDATE"
                       r("Param_Name") = "ณ วันที่" : r("Cal_Pattern") = "Date" : r("Require_Valid") = "1"
                       dt.Rows.Add(r)
                       Dim par As New Hashtable From {{"@YEAR", "2062"}, {"@BMONTH", "1"}, {"@EMONTH", "1"}, {"@BRANCH_CODE", "M"}, {"ASOFDATE", "2062-01-31"}}
                       ctl.InitReport(dt, New GL05A_Report, "GL05A", par)
                       ctl.BtnViewReport.PerformClick()
                       viewer(3) = ctl.CrystalReportViewer1.Text
                       Type(ctl, "ณ วันที่", "31012062")
                       ctl.BtnViewReport.PerformClick()
                       Assert.EndsWith("ASOFDATE = 2062-01-31" & vbCrLf & "ReportID = GL05A", ctl.CrystalReportViewer1.Text)
                   Finally
                       screen.Close()
                   End Try
               End Sub)
        Assert.Equal({" Require Field : รหัสสาขาบัญชี", "กรุณากรอกข้อมูล OPTION ให้อยู่ในช่วงที่กำหนด", "กรุณากรอกข้อมูลในรูปแบบวันที่"}, Ui.Messages.ToArray())
        Assert.Equal("", viewer(0))
        Assert.Equal("", viewer(1))
        Assert.Equal(Lines("GL05A_Report.rpt", "@YEAR = 2062", "@BMONTH = 11", "@EMONTH = 12", "@BRANCH_CODE = M", "Language = 1", "TYPE = 1", "ReportID = GL05A"), viewer(2))
        Assert.Equal(viewer(2), viewer(3))
    End Sub
End Class
