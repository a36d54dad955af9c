' Main window of the program: before it appears it picks a database server from a multi-server INI
' file, runs the login dialog, reads the current accounting month and year from the database, and
' hides menu groups by login level. MainMenu_Load drives that startup sequence and stops the
' process if login fails. The shared values it reads or fills (CFDescription, AuthenStatus,
' LoginLevel, ACC_MONTH, ACC_YEAR, sqlconn) are used without qualification here and come from
' elsewhere in the project. Every remaining handler opens one screen from a nav-bar link.
Imports IXVOLIN.GlobalFunction
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class MainMenu
    ''' <summary>
    ''' A relative path, so it is resolved against the process's current working directory, not the
    ''' executable's folder. The same path goes to ConfigLoader and to the server-selection form so
    ''' both read one file.
    ''' </summary>
    Dim INIPATH As String = ".\CFG_MULTISERVER.INI"
    ''' <summary>
    ''' Both dialogs are created once, when MainMenu is constructed, and are then reused by
    ''' MainMenu_Load.
    ''' </summary>
    Dim FormSelectserver As New SelectServerForm
    Dim FormLogin As New LoginForm

    Public Sub New()
        ' The skin assemblies are registered before InitializeComponent, so the skin manager
        ' already knows these skins when the designer-built controls are created.
        DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.SkinProject1).Assembly)
        DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.MoneyTwins2).Assembly)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Startup order matters: server choice, then login, then the month/year query on the chosen
    ''' connection, then the menu is shown and trimmed by permission.
    ''' </summary>
    Private Sub MainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim matchingServers As ArrayList

        '<LOOK UP SERVER>
        matchingServers = ConfigLoader(INIPATH)
        ' The main window stays hidden while the modal server and login dialogs run.
        Hide()
        ' The selection dialog is skipped only when the INI lookup returns exactly one server.
        ' Zero matches and two or more matches both go through it, so the user always ends up with
        ' a server before logging in.
        If matchingServers.Count = 0 Or matchingServers.Count > 1 Then
            FormSelectserver.inipath = INIPATH
            FormSelectserver.FiltedServerList = matchingServers
            FormSelectserver.ShowDialog()
        End If
        ' The login dialog shows the description of the selected server before it opens.
        FormLogin.LblServer.Text = CFDescription.ToString()
        FormLogin.ShowDialog()
        '</LOOK UP SERVER>
        If AuthenStatus = False Then
            End
        End If
        ' Reached only after a successful login, since End above stops the whole process
        ' otherwise. The Boolean result is not checked here, so after a failed query the labels
        ' show whatever ACC_MONTH and ACC_YEAR already held.
        GetACCMonthYear()
        AcMonthYear1.LblMonth.Text = ACC_MONTH
        AcMonthYear1.LblYear.Text = ACC_YEAR
        ' The form is shown first and then trimmed, so the hidden groups are hidden before the
        ' user can use the menu.
        Show()
        Set_MenuPermission()
        Call GetProgramInfo()
    End Sub
    ''' <summary>
    ''' Returns False only when opening the connection or running the query throws. If the query
    ''' returns no row, it still returns True and leaves ACC_MONTH and ACC_YEAR unchanged.
    ''' </summary>
    Private Function GetACCMonthYear() As Boolean
        Dim out As Boolean = True
        Dim SQLCMD As SqlCommand
        Dim SQLREADER As SqlDataReader

        ' The connection string is reassigned on each call. This works only while sqlconn is
        ' closed, which the Finally block below ensures after each run.
        sqlconn.ConnectionString = GetSqlConnString()
        Try
            sqlconn.Open()
            SQLCMD = sqlconn.CreateCommand
            ' The aliases month and year are the names the reader uses below, so they must stay in
            ' step with those lookups.
            SQLCMD.CommandText = "select GET_CURRENT_MONTH() month, GET_CURRENT_year() year"
            SQLREADER = SQLCMD.ExecuteReader()
            ' Only the first row is read; the query is expected to return a single row.
            If SQLREADER.Read Then
                ACC_MONTH = SQLREADER.Item("month")
                ACC_YEAR = SQLREADER.Item("year")
            End If
        Catch ex As Exception
            ' The error is shown to the user and turned into a False result instead of being
            ' passed up to the Load handler.
            MsgBox(ex.Message)
            out = False
        Finally
            ' Runs on success and on failure. Closing the connection also releases the open
            ' reader.
            sqlconn.Close()
        End Try
        Return out
    End Function
    ''' <summary>
    ''' LoginLevel is compared as text. Only "3" hides anything; "1", "2" and any other value leave
    ''' every group visible.
    ''' </summary>
    Private Sub Set_MenuPermission()
        If LoginLevel = "1" Then
            'DO NOTHING
        ElseIf LoginLevel = "2" Then
            'DO NOTHING
        ElseIf LoginLevel = "3" Then
            'ข้อมูลทำงาน - ประวลผลรายเดือน-ประมวลผลรายปี
            Me.NavBarT2G1.Visible = False
            ' The whole nav-bar group is hidden, together with every link inside it.
            Me.NavBarT2G3.Visible = False
            'ข้อมูลระบบ-ล็อค
            Me.NavBarT3G2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the status labels with server, database and user, and takes the version from the
    ''' assembly's product version.
    ''' </summary>
    Private Sub GetProgramInfo()
        LblUserName.Text = "Connected Server:" & CFDataSource & "          Database:" & CFDatabase & "        UserID:" & LoginUser
        LblVersion.Text = "Version : " + Application.ProductVersion
        ' The server description is appended to the existing caption, so a second call would
        ' append it twice. It runs once, at load.
        Me.Text = Me.Text + "   [ " & CFDescription & " ]"
    End Sub

#Region "GENERAL LEDGER"
#Region "Tab1 Recording Data Menu"
    ''' <summary>
    ''' Opened modally, unlike the other screens here, so the main menu is blocked until this one
    ''' closes and its link is never disabled.
    ''' </summary>
    Private Sub NavGL00_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL00.LinkClicked
        Dim FormGL00 As New GL00
        FormGL00.ShowDialog()
    End Sub
    ''' <summary>
    ''' Adding and editing share the GL02A form; FormMode "A" or "U" tells it which behaviour to
    ''' use, and the caption, title and button text are set to match.
    ''' </summary>
    Private Sub NavGL02A_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL02A.LinkClicked
        Dim FormGL02A As New GL02A
        FormGL02A.FormMode = "A"
        FormGL02A.Text = "GL02A"
        FormGL02A.LblTitle.Text = "GL02A เพิ่มเติม ข้อมูลรายวัน"
        FormGL02A.BtnSave.Text = "ADD"

        'Move Panel Control Button
        FormGL02A.PanelControl1.Left = 785
        ' The button panel is placed by left edge and width: 785 + 218 ends at 1003 here, and 682
        ' + 322 ends at 1004 in GL02B. The wider edit panel therefore grows leftward and keeps
        ' almost the same right edge.
        FormGL02A.PanelControl1.Width = 218
        FormGL02A.Show()
        ' The form is non-modal, so the link is disabled to stop a second copy from opening.
        ' Nothing in this class sets Enabled back to True.
        NavGL02A.Enabled = False
    End Sub

    ''' <summary>
    ''' Same form class as GL02A but in edit mode "U", with its own caption and a SAVE button.
    ''' </summary>
    Private Sub NavGL02B_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL02B.LinkClicked
        Dim FormGL02A As New GL02A
        FormGL02A.FormMode = "U"
        FormGL02A.Text = "GL02B"
        FormGL02A.LblTitle.Text = "GL02B แก้ไข ข้อมูลรายวัน"
        FormGL02A.BtnSave.Text = "SAVE"

        'Move Panel Control Button
        FormGL02A.PanelControl1.Left = 682
        FormGL02A.PanelControl1.Width = 322
        FormGL02A.Show()
        NavGL02B.Enabled = False
    End Sub

    ''' <summary>
    ''' From here on, each handler follows one pattern: create a fresh form, show it without
    ''' blocking, then disable the link that opened it.
    ''' </summary>
    Private Sub NavGL02C_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL02C.LinkClicked
        Dim FormGL02C As New GL02C
        FormGL02C.Show()
        NavGL02C.Enabled = False
    End Sub
    Private Sub navGL02D_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navGL02D.LinkClicked
        Dim FormGL02D As New GL02D
        FormGL02D.Show()
        navGL02D.Enabled = False
    End Sub
    Private Sub navGL02E_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navGL02E.LinkClicked
        Dim FormGL02E As New GL02E
        FormGL02E.Show()
        navGL02E.Enabled = False
    End Sub
    Private Sub NavGL02F_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL02F.LinkClicked
        Dim FormGL02F As New GL02F
        FormGL02F.Show()
        NavGL02F.Enabled = False
    End Sub

    Private Sub NavGL02EV_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL02EV.LinkClicked
        Dim FormGL02EV As New GL02EV
        FormGL02EV.Show()
        NavGL02EV.Enabled = False
    End Sub
#End Region
#Region "Tab2 Processing reporting"
    ''' <summary>
    ''' Same open-and-disable pattern as the recording-data handlers. The two-letter suffixes select
    ''' distinct form classes, one per link.
    ''' </summary>
    Private Sub NavGL03_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL03.LinkClicked
        Dim FormGL03 As New GL03
        FormGL03.Show()
        NavGL03.Enabled = False
    End Sub
    Private Sub NavGL06_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL06.LinkClicked
        Dim FormGL06 As New GL06
        FormGL06.Show()
        NavGL06.Enabled = False
    End Sub
    Private Sub navGL06B_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navGL06B.LinkClicked
        Dim FormGL06B As New GL06B
        FormGL06B.Show()
        navGL06B.Enabled = False
    End Sub
    Private Sub NavGL05A_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL05A.LinkClicked
        Dim FormGL05A As New GL05A
        FormGL05A.Show()
        NavGL05A.Enabled = False
    End Sub
    Private Sub NavGL05B_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL05B.LinkClicked
        Dim FormGL05B As New GL05B
        FormGL05B.Show()
        NavGL05B.Enabled = False
    End Sub
    Private Sub NavGL05C_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL05C.LinkClicked
        Dim FormGL05C As New GL05C
        FormGL05C.Show()
        NavGL05C.Enabled = False
    End Sub
    Private Sub NavGL05D_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL05D.LinkClicked
        Dim FormGL05D As New GL05D
        FormGL05D.Show()
        NavGL05D.Enabled = False
    End Sub
    Private Sub NavGL05E_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL05E.LinkClicked
        Dim FormGL05E As New GL05E
        FormGL05E.Show()
        NavGL05E.Enabled = False
    End Sub
    Private Sub NavGL05F_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL05F.LinkClicked
        Dim FormGL05F As New GL05F
        FormGL05F.Show()
        NavGL05F.Enabled = False
    End Sub
    Private Sub NavGL05G_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL05G.LinkClicked
        Dim FormGL05G As New GL05G
        FormGL05G.Show()
        NavGL05G.Enabled = False
    End Sub
    Private Sub NavGL17A_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL17A.LinkClicked
        Dim FormGL17A As New GL17A
        FormGL17A.Show()
        NavGL17A.Enabled = False
    End Sub
    Private Sub NavGL17B_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL17B.LinkClicked
        Dim FormGL17B As New GL17B
        FormGL17B.Show()
        NavGL17B.Enabled = False
    End Sub
    Private Sub NavGL17C_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL17C.LinkClicked
        Dim FormGL17C As New GL17C
        FormGL17C.Show()
        NavGL17C.Enabled = False
    End Sub
    Private Sub NavGL17D_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL17D.LinkClicked
        Dim FormGL17D As New GL17D
        FormGL17D.Show()
        NavGL17D.Enabled = False
    End Sub
    Private Sub NavGL17E_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL17E.LinkClicked
        Dim FormGL17E As New GL17E
        FormGL17E.Show()
        NavGL17E.Enabled = False
    End Sub
    Private Sub NavGL17F_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL17F.LinkClicked
        Dim FormGL17F As New GL17F
        FormGL17F.Show()
        NavGL17F.Enabled = False
    End Sub
    Private Sub NavGL17G_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL17G.LinkClicked
        Dim FormGL17G As New GL17G
        FormGL17G.Show()
        NavGL17G.Enabled = False
    End Sub
    Private Sub NavGL18A_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL18A.LinkClicked
        Dim FormGL18A As New GL18A
        FormGL18A.Show()
        NavGL18A.Enabled = False
    End Sub
    Private Sub NavGL18B_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL18B.LinkClicked
        Dim FormGL18B As New GL18B
        FormGL18B.Show()
        NavGL18B.Enabled = False
    End Sub
    Private Sub NavGL18C_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL18C.LinkClicked
        Dim FormGL18C As New GL18C
        FormGL18C.Show()
        NavGL18C.Enabled = False
    End Sub
    Private Sub NavGL18D_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL18D.LinkClicked
        Dim FormGL18D As New GL18D
        FormGL18D.Show()
        NavGL18D.Enabled = False
    End Sub
    Private Sub NavGL18E_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL18E.LinkClicked
        Dim FormGL18E As New GL18E
        FormGL18E.Show()
        NavGL18E.Enabled = False
    End Sub
    Private Sub NavGL18F_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL18F.LinkClicked
        Dim FormGL18F As New GL18F
        FormGL18F.Show()
        NavGL18F.Enabled = False
    End Sub
#End Region
#Region "Tab3 System Data"
    ''' <summary>
    ''' Handlers for the system-data tab. When LoginLevel is "3", Set_MenuPermission hides the group
    ''' that NavBarT3G2 names.
    ''' </summary>
    Private Sub NavGL07A_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL07A.LinkClicked
        Dim FormGL07A As New GL07A
        FormGL07A.Show()
        NavGL07A.Enabled = False

    End Sub
    Private Sub NavGL07B_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL07B.LinkClicked
        Dim FormGL07B As New GL07B
        FormGL07B.Show()
        NavGL07B.Enabled = False
    End Sub
    Private Sub NavGL08_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL08.LinkClicked
        Dim FormGL08 As New GL08
        FormGL08.Show()
        NavGL08.Enabled = False
    End Sub
    Private Sub NavGL09B_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGL09B.LinkClicked
        Dim FormGL09B As New GL09B
        FormGL09B.Show()
        NavGL09B.Enabled = False
    End Sub
    Private Sub NavGLLOCK_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavGLLOCK.LinkClicked
        ' Uses explicit As New syntax but behaves like the other handlers: a new non-modal
        ' instance each time the link is enabled.
        Dim FORMGLLOCK As GLLOCK = New GLLOCK
        FORMGLLOCK.Show()
        NavGLLOCK.Enabled = False
    End Sub
    ''' <summary>
    ''' Last handler of the tab. Like the others, it disables its link after showing the form, so
    ''' each of these screens can be open only once from this menu.
    ''' </summary>
    Private Sub navGL10_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navGL10.LinkClicked
        Dim FormGL10 As New GL10
        FormGL10.Show()
        navGL10.Enabled = False

    End Sub


#End Region
#End Region


End Class
