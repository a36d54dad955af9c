<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.NavBarControl2 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarT1G2 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL02A = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL02B = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL02C = New DevExpress.XtraNavBar.NavBarItem
        Me.navGL02D = New DevExpress.XtraNavBar.NavBarItem
        Me.navGL02E = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL02F = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL02EV = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarT1G1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL00 = New DevExpress.XtraNavBar.NavBarItem
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.NavBarControl6 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarGroup2 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL18A = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL18B = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL18C = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL18D = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL18E = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL18F = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL18G = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarControl13 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarT2G4 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL17A = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL17B = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL17C = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL17D = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL17E = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL17F = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL17G = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarControl4 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarT2G2 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL05A = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL05B = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL05C = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL05D = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL05E = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL05F = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL05G = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarControl3 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarT2G3 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL06 = New DevExpress.XtraNavBar.NavBarItem
        Me.navGL06B = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarT2G1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL03 = New DevExpress.XtraNavBar.NavBarItem
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.NavBarControl8 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarT3G2 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGLLOCK = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarControl5 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarT3G1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGL07A = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL07B = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL07C = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL08 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavGL09B = New DevExpress.XtraNavBar.NavBarItem
        Me.navGL10 = New DevExpress.XtraNavBar.NavBarItem
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LblUserName = New System.Windows.Forms.Label
        Me.LblVersion = New System.Windows.Forms.Label
        Me.NavBarGroup5 = New DevExpress.XtraNavBar.NavBarGroup
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarGroup3 = New DevExpress.XtraNavBar.NavBarGroup
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.NavBarT5G1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavGLR03B = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroup4 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem3 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem4 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem5 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem6 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem7 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem8 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem9 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem10 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem11 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem12 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem13 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem14 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem15 = New DevExpress.XtraNavBar.NavBarItem
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.NavBarControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.NavBarControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.NavBarControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.Header.Options.UseTextOptions = True
        Me.XtraTabControl1.AppearancePage.Header.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.XtraTabControl1.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 92)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Money Twins"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(992, 594)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.Gray
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Controls.Add(Me.NavBarControl2)
        Me.XtraTabPage1.Controls.Add(Me.NavBarControl1)
        Me.XtraTabPage1.Image = My.Resources.Resources.disk48x48
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(983, 529)
        Me.XtraTabPage1.Text = "RECORDING DATA"
        '
        'NavBarControl2
        '
        Me.NavBarControl2.ActiveGroup = Me.NavBarT1G2
        Me.NavBarControl2.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl2.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl2.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl2.Appearance.Item.Options.UseFont = True
        Me.NavBarControl2.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl2.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl2.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl2.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl2.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl2.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl2.BackColor = System.Drawing.Color.Transparent
        Me.NavBarControl2.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarT1G2})
        Me.NavBarControl2.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGL02A, Me.NavGL02B, Me.NavGL02C, Me.navGL02D, Me.navGL02E, Me.NavGL02F, Me.NavGL02EV})
        Me.NavBarControl2.Location = New System.Drawing.Point(519, 63)
        Me.NavBarControl2.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl2.Name = "NavBarControl2"
        Me.NavBarControl2.Size = New System.Drawing.Size(387, 240)
        Me.NavBarControl2.TabIndex = 1
        Me.NavBarControl2.Text = "NavBarControl2"
        '
        'NavBarT1G2
        '
        Me.NavBarT1G2.Caption = "JOURNAL"
        Me.NavBarT1G2.Expanded = True
        Me.NavBarT1G2.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL02A), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL02B), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL02C), New DevExpress.XtraNavBar.NavBarItemLink(Me.navGL02D), New DevExpress.XtraNavBar.NavBarItemLink(Me.navGL02E), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL02F), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL02EV)})
        Me.NavBarT1G2.LargeImage = CType(resources.GetObject("NavBarT1G2.LargeImage"), System.Drawing.Image)
        Me.NavBarT1G2.Name = "NavBarT1G2"
        '
        'NavGL02A
        '
        Me.NavGL02A.Caption = "[GL02A] ADD JOURNAL"
        Me.NavGL02A.Name = "NavGL02A"
        '
        'NavGL02B
        '
        Me.NavGL02B.Caption = "[GL02B] EDIT JOURNAL"
        Me.NavGL02B.Name = "NavGL02B"
        '
        'NavGL02C
        '
        Me.NavGL02C.Caption = "[GL02C] REPORT JOURNAL"
        Me.NavGL02C.Name = "NavGL02C"
        '
        'navGL02D
        '
        Me.navGL02D.Caption = "[GL02D] AUTOMATIC SALES JOURNAL BY CUSTOMER"
        Me.navGL02D.Name = "navGL02D"
        '
        'navGL02E
        '
        Me.navGL02E.Caption = "[GL02E] AUTOMATIC DEBIT/CREDIT NOTE JOURNAL"
        Me.navGL02E.Name = "navGL02E"
        '
        'NavGL02F
        '
        Me.NavGL02F.Caption = "[GL02F] AUTOMATIC PURCHASE JOURNAL"
        Me.NavGL02F.Name = "NavGL02F"
        '
        'NavGL02EV
        '
        Me.NavGL02EV.Caption = "[GL02EV] AUTOMATIC INVENTORY EV"
        Me.NavGL02EV.Name = "NavGL02EV"
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.NavBarT1G1
        Me.NavBarControl1.Appearance.Background.BackColor = System.Drawing.Color.Transparent
        Me.NavBarControl1.Appearance.Background.Options.UseBackColor = True
        Me.NavBarControl1.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl1.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl1.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl1.Appearance.Item.Options.UseFont = True
        Me.NavBarControl1.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl1.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl1.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl1.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl1.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl1.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl1.BackColor = System.Drawing.Color.Transparent
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarT1G1})
        Me.NavBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGL00})
        Me.NavBarControl1.Location = New System.Drawing.Point(118, 63)
        Me.NavBarControl1.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.Size = New System.Drawing.Size(322, 86)
        Me.NavBarControl1.StoreDefaultPaintStyleName = True
        Me.NavBarControl1.TabIndex = 2
        Me.NavBarControl1.Text = "NavBarControl1"
        '
        'NavBarT1G1
        '
        Me.NavBarT1G1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.NavBarT1G1.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.NavBarT1G1.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.NavBarT1G1.AppearanceBackground.BackColor = System.Drawing.Color.Transparent
        Me.NavBarT1G1.AppearanceBackground.BackColor2 = System.Drawing.Color.Transparent
        Me.NavBarT1G1.AppearanceBackground.BorderColor = System.Drawing.Color.Transparent
        Me.NavBarT1G1.Caption = "SETUP MONTH/YEAR"
        Me.NavBarT1G1.Expanded = True
        Me.NavBarT1G1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL00)})
        Me.NavBarT1G1.LargeImage = CType(resources.GetObject("NavBarT1G1.LargeImage"), System.Drawing.Image)
        Me.NavBarT1G1.Name = "NavBarT1G1"
        '
        'NavGL00
        '
        Me.NavGL00.Caption = "[GL00] SETUP MONTH/YEAR FOR JOURNAL"
        Me.NavGL00.Name = "NavGL00"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.NavBarControl6)
        Me.XtraTabPage2.Controls.Add(Me.NavBarControl13)
        Me.XtraTabPage2.Controls.Add(Me.NavBarControl4)
        Me.XtraTabPage2.Controls.Add(Me.NavBarControl3)
        Me.XtraTabPage2.Image = CType(resources.GetObject("XtraTabPage2.Image"), System.Drawing.Image)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(983, 529)
        Me.XtraTabPage2.Text = "PROCESSING && REPORTING"
        '
        'NavBarControl6
        '
        Me.NavBarControl6.ActiveGroup = Me.NavBarGroup2
        Me.NavBarControl6.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl6.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl6.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl6.Appearance.Item.Options.UseFont = True
        Me.NavBarControl6.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl6.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl6.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl6.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl6.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl6.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl6.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroup2})
        Me.NavBarControl6.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGL18A, Me.NavGL18C, Me.NavGL18F, Me.NavGL18B, Me.NavGL18E, Me.NavGL18D, Me.NavGL18G})
        Me.NavBarControl6.Location = New System.Drawing.Point(24, 242)
        Me.NavBarControl6.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl6.Name = "NavBarControl6"
        Me.NavBarControl6.Size = New System.Drawing.Size(456, 214)
        Me.NavBarControl6.TabIndex = 6
        Me.NavBarControl6.Text = "NavBarControl6"
        '
        'NavBarGroup2
        '
        Me.NavBarGroup2.Caption = "REPORT YEARLY -  MONTH DETAIL"
        Me.NavBarGroup2.Expanded = True
        Me.NavBarGroup2.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL18A), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL18B), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL18C), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL18D), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL18E), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL18F)})
        Me.NavBarGroup2.LargeImage = CType(resources.GetObject("NavBarGroup2.LargeImage"), System.Drawing.Image)
        Me.NavBarGroup2.Name = "NavBarGroup2"
        '
        'NavGL18A
        '
        Me.NavGL18A.Caption = "[GL18A] REPORT งบทดลอง"
        Me.NavGL18A.Name = "NavGL18A"
        '
        'NavGL18B
        '
        Me.NavGL18B.Caption = "[GL18B] REPORT งบดุล"
        Me.NavGL18B.Name = "NavGL18B"
        '
        'NavGL18C
        '
        Me.NavGL18C.Caption = "[GL18C] REPORT งบกำไรขาดทุน"
        Me.NavGL18C.Name = "NavGL18C"
        '
        'NavGL18D
        '
        Me.NavGL18D.Caption = "[GL18D] REPORT งบต้นทุนในการผลิต"
        Me.NavGL18D.Name = "NavGL18D"
        '
        'NavGL18E
        '
        Me.NavGL18E.Caption = "[GL18E] REPORT งบค่าใช้จ่ายในการบริหารและการขาย"
        Me.NavGL18E.Name = "NavGL18E"
        '
        'NavGL18F
        '
        Me.NavGL18F.Caption = "[GL18F] REPORT งบกำไรขาดทุนสะสม"
        Me.NavGL18F.Name = "NavGL18F"
        '
        'NavGL18G
        '
        Me.NavGL18G.Caption = "[GL18G] REPORT LEDGER สมุดบัญชีแยกประเภททั่วไป"
        Me.NavGL18G.Name = "NavGL18G"
        '
        'NavBarControl13
        '
        Me.NavBarControl13.ActiveGroup = Me.NavBarT2G4
        Me.NavBarControl13.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl13.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl13.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl13.Appearance.Item.Options.UseFont = True
        Me.NavBarControl13.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl13.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl13.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl13.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl13.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl13.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl13.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarT2G4})
        Me.NavBarControl13.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGL17A, Me.NavGL17C, Me.NavGL17F, Me.NavGL17B, Me.NavGL17E, Me.NavGL17D, Me.NavGL17G})
        Me.NavBarControl13.Location = New System.Drawing.Point(509, 242)
        Me.NavBarControl13.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl13.Name = "NavBarControl13"
        Me.NavBarControl13.Size = New System.Drawing.Size(456, 214)
        Me.NavBarControl13.TabIndex = 5
        Me.NavBarControl13.Text = "NavBarControl13"
        '
        'NavBarT2G4
        '
        Me.NavBarT2G4.Caption = "REPORT YEARLY"
        Me.NavBarT2G4.Expanded = True
        Me.NavBarT2G4.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL17A), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL17B), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL17C), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL17D), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL17E), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL17F), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL17G)})
        Me.NavBarT2G4.LargeImage = CType(resources.GetObject("NavBarT2G4.LargeImage"), System.Drawing.Image)
        Me.NavBarT2G4.Name = "NavBarT2G4"
        '
        'NavGL17A
        '
        Me.NavGL17A.Caption = "[GL17A] REPORT งบทดลอง"
        Me.NavGL17A.Name = "NavGL17A"
        '
        'NavGL17B
        '
        Me.NavGL17B.Caption = "[GL17B] REPORT งบดุล"
        Me.NavGL17B.Name = "NavGL17B"
        '
        'NavGL17C
        '
        Me.NavGL17C.Caption = "[GL17C] REPORT งบกำไรขาดทุน"
        Me.NavGL17C.Name = "NavGL17C"
        '
        'NavGL17D
        '
        Me.NavGL17D.Caption = "[GL17D] REPORT งบต้นทุนในการผลิต"
        Me.NavGL17D.Name = "NavGL17D"
        '
        'NavGL17E
        '
        Me.NavGL17E.Caption = "[GL17E] REPORT งบค่าใช้จ่ายในการบริหารและการขาย"
        Me.NavGL17E.Name = "NavGL17E"
        '
        'NavGL17F
        '
        Me.NavGL17F.Caption = "[GL17F] REPORT งบกำไรขาดทุนสะสม"
        Me.NavGL17F.Name = "NavGL17F"
        '
        'NavGL17G
        '
        Me.NavGL17G.Caption = "[GL17G] REPORT LEDGER สมุดบัญชีแยกประเภททั่วไป"
        Me.NavGL17G.Name = "NavGL17G"
        '
        'NavBarControl4
        '
        Me.NavBarControl4.ActiveGroup = Me.NavBarT2G2
        Me.NavBarControl4.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl4.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl4.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl4.Appearance.Item.Options.UseFont = True
        Me.NavBarControl4.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl4.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl4.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl4.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl4.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl4.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl4.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarT2G2})
        Me.NavBarControl4.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGL05A, Me.NavGL05C, Me.NavGL05F, Me.NavGL05B, Me.NavGL05E, Me.NavGL05D, Me.NavGL05G})
        Me.NavBarControl4.Location = New System.Drawing.Point(509, 19)
        Me.NavBarControl4.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl4.Name = "NavBarControl4"
        Me.NavBarControl4.Size = New System.Drawing.Size(456, 217)
        Me.NavBarControl4.TabIndex = 4
        Me.NavBarControl4.Text = "NavBarControl4"
        '
        'NavBarT2G2
        '
        Me.NavBarT2G2.Caption = "REPORT MONTHLY"
        Me.NavBarT2G2.Expanded = True
        Me.NavBarT2G2.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL05A), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL05B), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL05C), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL05D), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL05E), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL05F), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL05G)})
        Me.NavBarT2G2.LargeImage = CType(resources.GetObject("NavBarT2G2.LargeImage"), System.Drawing.Image)
        Me.NavBarT2G2.Name = "NavBarT2G2"
        '
        'NavGL05A
        '
        Me.NavGL05A.Caption = "[GL05A] REPORT งบทดลอง"
        Me.NavGL05A.Name = "NavGL05A"
        '
        'NavGL05B
        '
        Me.NavGL05B.Caption = "[GL05B] REPORT งบดุล"
        Me.NavGL05B.Name = "NavGL05B"
        '
        'NavGL05C
        '
        Me.NavGL05C.Caption = "[GL05C] REPORT งบกำไรขาดทุน"
        Me.NavGL05C.Name = "NavGL05C"
        '
        'NavGL05D
        '
        Me.NavGL05D.Caption = "[GL05D] REPORT งบต้นทุนในการผลิต"
        Me.NavGL05D.Name = "NavGL05D"
        '
        'NavGL05E
        '
        Me.NavGL05E.Caption = "[GL05E] REPORT งบค่าใช้จ่ายในการบริหารและการขาย"
        Me.NavGL05E.Name = "NavGL05E"
        '
        'NavGL05F
        '
        Me.NavGL05F.Caption = "[GL05F] REPORT งบกำไรขาดทุนสะสม"
        Me.NavGL05F.Name = "NavGL05F"
        '
        'NavGL05G
        '
        Me.NavGL05G.Caption = "[GL05G] REPORT LEDGER สมุดบัญชีแยกประเภททั่วไป"
        Me.NavGL05G.Name = "NavGL05G"
        '
        'NavBarControl3
        '
        Me.NavBarControl3.ActiveGroup = Me.NavBarT2G3
        Me.NavBarControl3.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl3.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl3.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl3.Appearance.Item.Options.UseFont = True
        Me.NavBarControl3.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl3.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl3.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl3.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl3.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl3.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl3.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarT2G1, Me.NavBarT2G3})
        Me.NavBarControl3.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGL03, Me.NavGL06, Me.navGL06B})
        Me.NavBarControl3.Location = New System.Drawing.Point(107, 19)
        Me.NavBarControl3.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl3.Name = "NavBarControl3"
        Me.NavBarControl3.Size = New System.Drawing.Size(263, 185)
        Me.NavBarControl3.TabIndex = 3
        Me.NavBarControl3.Text = "NavBarControl3"
        '
        'NavBarT2G3
        '
        Me.NavBarT2G3.Caption = "PROCESSING YEARLY"
        Me.NavBarT2G3.Expanded = True
        Me.NavBarT2G3.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL06), New DevExpress.XtraNavBar.NavBarItemLink(Me.navGL06B)})
        Me.NavBarT2G3.LargeImage = CType(resources.GetObject("NavBarT2G3.LargeImage"), System.Drawing.Image)
        Me.NavBarT2G3.Name = "NavBarT2G3"
        '
        'NavGL06
        '
        Me.NavGL06.Caption = "[GL06] PROCESSING YEARLY"
        Me.NavGL06.Name = "NavGL06"
        '
        'navGL06B
        '
        Me.navGL06B.Caption = "[GL06B] EDIT BEFORE AMOUNT"
        Me.navGL06B.Name = "navGL06B"
        '
        'NavBarT2G1
        '
        Me.NavBarT2G1.Caption = "PROCESSING MONTHLY"
        Me.NavBarT2G1.Expanded = True
        Me.NavBarT2G1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL03)})
        Me.NavBarT2G1.LargeImage = CType(resources.GetObject("NavBarT2G1.LargeImage"), System.Drawing.Image)
        Me.NavBarT2G1.Name = "NavBarT2G1"
        '
        'NavGL03
        '
        Me.NavGL03.Caption = "[GL03] PROCESSING MONTHLY"
        Me.NavGL03.Name = "NavGL03"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.NavBarControl8)
        Me.XtraTabPage3.Controls.Add(Me.NavBarControl5)
        Me.XtraTabPage3.Image = CType(resources.GetObject("XtraTabPage3.Image"), System.Drawing.Image)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(983, 529)
        Me.XtraTabPage3.Text = "SYSTEM DATA"
        '
        'NavBarControl8
        '
        Me.NavBarControl8.ActiveGroup = Me.NavBarT3G2
        Me.NavBarControl8.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl8.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl8.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl8.Appearance.Item.Options.UseFont = True
        Me.NavBarControl8.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl8.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl8.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl8.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl8.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl8.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl8.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarT3G2})
        Me.NavBarControl8.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGLLOCK})
        Me.NavBarControl8.Location = New System.Drawing.Point(281, 217)
        Me.NavBarControl8.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl8.Name = "NavBarControl8"
        Me.NavBarControl8.Size = New System.Drawing.Size(418, 99)
        Me.NavBarControl8.TabIndex = 6
        Me.NavBarControl8.Text = "NavBarControl8"
        '
        'NavBarT3G2
        '
        Me.NavBarT3G2.Caption = "LOCK DATA"
        Me.NavBarT3G2.Expanded = True
        Me.NavBarT3G2.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGLLOCK)})
        Me.NavBarT3G2.LargeImage = CType(resources.GetObject("NavBarT3G2.LargeImage"), System.Drawing.Image)
        Me.NavBarT3G2.Name = "NavBarT3G2"
        '
        'NavGLLOCK
        '
        Me.NavGLLOCK.Caption = "[GLLOCK] LOCK/UNLOCK DATA BY MONTH/YEAR"
        Me.NavGLLOCK.Name = "NavGLLOCK"
        '
        'NavBarControl5
        '
        Me.NavBarControl5.ActiveGroup = Me.NavBarT3G1
        Me.NavBarControl5.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl5.Appearance.GroupHeader.Options.UseFont = True
        Me.NavBarControl5.Appearance.Item.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl5.Appearance.Item.Options.UseFont = True
        Me.NavBarControl5.Appearance.ItemActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl5.Appearance.ItemActive.Options.UseFont = True
        Me.NavBarControl5.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl5.Appearance.ItemHotTracked.Options.UseFont = True
        Me.NavBarControl5.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavBarControl5.Appearance.ItemPressed.Options.UseFont = True
        Me.NavBarControl5.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarT3G1})
        Me.NavBarControl5.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavGL07A, Me.NavGL07B, Me.NavGL07C, Me.NavGL09B, Me.navGL10, Me.NavGL08})
        Me.NavBarControl5.Location = New System.Drawing.Point(281, 39)
        Me.NavBarControl5.LookAndFeel.SkinName = "Money Twins 2"
        Me.NavBarControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl5.Name = "NavBarControl5"
        Me.NavBarControl5.Size = New System.Drawing.Size(418, 172)
        Me.NavBarControl5.TabIndex = 3
        Me.NavBarControl5.Text = "NavBarControl5"
        '
        'NavBarT3G1
        '
        Me.NavBarT3G1.Caption = "MASTER DATA"
        Me.NavBarT3G1.Expanded = True
        Me.NavBarT3G1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL07A), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL07B), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL07C), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL08), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL09B), New DevExpress.XtraNavBar.NavBarItemLink(Me.navGL10)})
        Me.NavBarT3G1.LargeImage = CType(resources.GetObject("NavBarT3G1.LargeImage"), System.Drawing.Image)
        Me.NavBarT3G1.Name = "NavBarT3G1"
        '
        'NavGL07A
        '
        Me.NavGL07A.Caption = "[GL07A] ADD/EDIT CHART OF ACCOUNTS"
        Me.NavGL07A.Name = "NavGL07A"
        '
        'NavGL07B
        '
        Me.NavGL07B.Caption = "[GL07B] REPORT CHART OF ACCOUNTS"
        Me.NavGL07B.Name = "NavGL07B"
        '
        'NavGL07C
        '
        Me.NavGL07C.Caption = "[GL07C] EDIT TRANSFER ACCOUNTS"
        Me.NavGL07C.Name = "NavGL07C"
        Me.NavGL07C.Visible = False
        '
        'NavGL08
        '
        Me.NavGL08.Caption = "[GL08] PURCHASE JOURNAL MAPPING"
        Me.NavGL08.Name = "NavGL08"
        '
        'NavGL09B
        '
        Me.NavGL09B.Caption = "[GL09B] EDIT JOURNAL BOOK"
        Me.NavGL09B.Name = "NavGL09B"
        '
        'navGL10
        '
        Me.navGL10.Caption = "[GL10] SALES JOURNAL MAPPING"
        Me.navGL10.Name = "navGL10"
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(831, 625)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 3
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'LblUserName
        '
        Me.LblUserName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblUserName.BackColor = System.Drawing.Color.Transparent
        Me.LblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblUserName.Location = New System.Drawing.Point(9, 689)
        Me.LblUserName.Name = "LblUserName"
        Me.LblUserName.Size = New System.Drawing.Size(712, 24)
        Me.LblUserName.TabIndex = 2
        Me.LblUserName.Text = "username"
        '
        'LblVersion
        '
        Me.LblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblVersion.Location = New System.Drawing.Point(787, 689)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(217, 24)
        Me.LblVersion.TabIndex = 2
        Me.LblVersion.Text = "version"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NavBarGroup5
        '
        Me.NavBarGroup5.Caption = "กำหนด เดือน/ปี ของแฟ้มเพื่อใช้งาน"
        Me.NavBarGroup5.Expanded = True
        Me.NavBarGroup5.Name = "NavBarGroup5"
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'NavBarGroup1
        '
        Me.NavBarGroup1.Caption = "ประมวลผล"
        Me.NavBarGroup1.Expanded = True
        Me.NavBarGroup1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL03), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL06)})
        Me.NavBarGroup1.LargeImage = CType(resources.GetObject("NavBarGroup1.LargeImage"), System.Drawing.Image)
        Me.NavBarGroup1.Name = "NavBarGroup1"
        '
        'NavBarGroup3
        '
        Me.NavBarGroup3.Caption = "ประมวลผล"
        Me.NavBarGroup3.Expanded = True
        Me.NavBarGroup3.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL03), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavGL06)})
        Me.NavBarGroup3.LargeImage = CType(resources.GetObject("NavBarGroup3.LargeImage"), System.Drawing.Image)
        Me.NavBarGroup3.Name = "NavBarGroup3"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.headBG
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 86)
        Me.Panel1.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo21
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(340, 86)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'NavBarT5G1
        '
        Me.NavBarT5G1.Name = "NavBarT5G1"
        '
        'NavGLR03B
        '
        Me.NavGLR03B.Caption = "ตรวจสอบข้อมูลส่ง ASC (GLR03B)"
        Me.NavGLR03B.Enabled = False
        Me.NavGLR03B.Name = "NavGLR03B"
        Me.NavGLR03B.Visible = False
        '
        'NavBarGroup4
        '
        Me.NavBarGroup4.Caption = "REPORT MONTHLY"
        Me.NavBarGroup4.Expanded = True
        Me.NavBarGroup4.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem1), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem3), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem4), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem5), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem6), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem7), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem8), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem9), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem10), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem11), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem12), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem13), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem14), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem15)})
        Me.NavBarGroup4.LargeImage = CType(resources.GetObject("NavBarGroup4.LargeImage"), System.Drawing.Image)
        Me.NavBarGroup4.Name = "NavBarGroup4"
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Caption = "[GL04A] REPORT TRIAL BALANCE"
        Me.NavBarItem1.Name = "NavBarItem1"
        Me.NavBarItem1.Visible = False
        '
        'NavBarItem3
        '
        Me.NavBarItem3.Caption = "[GL04B] REPORT INCOME STATEMENT"
        Me.NavBarItem3.Name = "NavBarItem3"
        Me.NavBarItem3.Visible = False
        '
        'NavBarItem4
        '
        Me.NavBarItem4.Caption = "[GL04C] REPORT BALANCE SHEET"
        Me.NavBarItem4.Name = "NavBarItem4"
        Me.NavBarItem4.Visible = False
        '
        'NavBarItem5
        '
        Me.NavBarItem5.Caption = "[GL04G] REPORT LEDGER"
        Me.NavBarItem5.Name = "NavBarItem5"
        Me.NavBarItem5.Visible = False
        '
        'NavBarItem6
        '
        Me.NavBarItem6.Caption = "พิมพ์ งบประกอบงบการเงิน SUPPLEMENT STATEMENTS (GL04D)"
        Me.NavBarItem6.Name = "NavBarItem6"
        Me.NavBarItem6.Visible = False
        '
        'NavBarItem7
        '
        Me.NavBarItem7.Caption = "พิมพ์ งบค่าใช้จ่ายโรงงาน FACTORY EXPENSE REPORT (GL04E)"
        Me.NavBarItem7.Name = "NavBarItem7"
        Me.NavBarItem7.Visible = False
        '
        'NavBarItem8
        '
        Me.NavBarItem8.Caption = "พิมพ์งบแสดงแหล่งที่มา/ใช้ไปของทุน SOURCE & USE OF FUND (GL04F)"
        Me.NavBarItem8.Enabled = False
        Me.NavBarItem8.Name = "NavBarItem8"
        Me.NavBarItem8.Visible = False
        '
        'NavBarItem9
        '
        Me.NavBarItem9.Caption = "[GL05A] REPORT งบทดลอง"
        Me.NavBarItem9.Name = "NavBarItem9"
        '
        'NavBarItem10
        '
        Me.NavBarItem10.Caption = "[GL05B] REPORT งบดุล"
        Me.NavBarItem10.Name = "NavBarItem10"
        '
        'NavBarItem11
        '
        Me.NavBarItem11.Caption = "[GL05C] REPORT งบกำไรขาดทุน"
        Me.NavBarItem11.Name = "NavBarItem11"
        '
        'NavBarItem12
        '
        Me.NavBarItem12.Caption = "[GL05D] REPORT งบต้นทุนในการผลิต"
        Me.NavBarItem12.Name = "NavBarItem12"
        '
        'NavBarItem13
        '
        Me.NavBarItem13.Caption = "[GL05E] REPORT งบค่าใช้จ่ายในการบริหารและการขาย"
        Me.NavBarItem13.Name = "NavBarItem13"
        '
        'NavBarItem14
        '
        Me.NavBarItem14.Caption = "[GL05F] REPORT งบกำไรขาดทุนสะสม"
        Me.NavBarItem14.Name = "NavBarItem14"
        '
        'NavBarItem15
        '
        Me.NavBarItem15.Caption = "[GL05G] REPORT LEDGER สมุดบัญชีแยกประเภททั่วไป"
        Me.NavBarItem15.Name = "NavBarItem15"
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.bg
        Me.ClientSize = New System.Drawing.Size(1016, 710)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblUserName)
        Me.Name = "MainMenu"
        Me.Text = "LORROZA GENERAL LEDGER"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.NavBarControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.NavBarControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.NavBarControl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents NavBarControl2 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarT1G2 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavGL02A As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL02B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL02C As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarControl1 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarT1G1 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarControl3 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarT2G1 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavGL03 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL06 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarControl4 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarT2G2 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents LblUserName As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents NavBarControl5 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarT3G1 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavGL07A As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL07B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL07C As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarGroup5 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
    Friend WithEvents NavGL00 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents NavBarT2G3 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarGroup1 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarGroup3 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NavBarControl8 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarT3G2 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavGLLOCK As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarT5G1 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavGLR03B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL05A As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL05C As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL05F As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL05B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL05E As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL05D As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL05G As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarControl13 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarT2G4 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavGL17A As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL17B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL17C As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL17D As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL17E As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL17F As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL17G As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarGroup4 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem3 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem4 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem5 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem6 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem7 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem8 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem9 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem10 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem11 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem12 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem13 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem14 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem15 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL09B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navGL06B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navGL10 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navGL02D As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navGL02E As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarControl6 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents NavBarGroup2 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavGL18A As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL18B As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL18C As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL18D As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL18E As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL18F As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL18G As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL08 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL02F As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavGL02EV As DevExpress.XtraNavBar.NavBarItem
End Class
