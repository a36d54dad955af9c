<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GLLOCK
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
        Me.PnlTitle = New DevExpress.XtraEditors.PanelControl
        Me.LblTitle = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.TbxYear = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.checkAug = New DevExpress.XtraEditors.CheckEdit
        Me.btnTest = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.LOCKDS = New System.Data.DataSet
        Me.LOCKTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colLOCK_YEAR = New DevExpress.XtraGrid.Columns.GridColumn
        Me.checkJan = New DevExpress.XtraEditors.CheckEdit
        Me.checkDec = New DevExpress.XtraEditors.CheckEdit
        Me.checkJul = New DevExpress.XtraEditors.CheckEdit
        Me.checkFeb = New DevExpress.XtraEditors.CheckEdit
        Me.checkJun = New DevExpress.XtraEditors.CheckEdit
        Me.checkNov = New DevExpress.XtraEditors.CheckEdit
        Me.checkMay = New DevExpress.XtraEditors.CheckEdit
        Me.checkMar = New DevExpress.XtraEditors.CheckEdit
        Me.checkSep = New DevExpress.XtraEditors.CheckEdit
        Me.checkOct = New DevExpress.XtraEditors.CheckEdit
        Me.checkApr = New DevExpress.XtraEditors.CheckEdit
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        Me.Label1 = New System.Windows.Forms.Label
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.checkAug.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LOCKDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LOCKTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkJan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkDec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkJul.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkFeb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkJun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkNov.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkMay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkMar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkSep.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkOct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkApr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlTitle
        '
        Me.PnlTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlTitle.Appearance.BackColor = System.Drawing.Color.SteelBlue
        Me.PnlTitle.Appearance.BackColor2 = System.Drawing.Color.LightSteelBlue
        Me.PnlTitle.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PnlTitle.Appearance.ForeColor = System.Drawing.Color.White
        Me.PnlTitle.Appearance.Options.UseBackColor = True
        Me.PnlTitle.Appearance.Options.UseBorderColor = True
        Me.PnlTitle.Appearance.Options.UseForeColor = True
        Me.PnlTitle.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PnlTitle.Controls.Add(Me.LblTitle)
        Me.PnlTitle.Location = New System.Drawing.Point(12, 12)
        Me.PnlTitle.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PnlTitle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(838, 47)
        Me.PnlTitle.TabIndex = 1
        Me.PnlTitle.Text = "PanelControl1"
        '
        'LblTitle
        '
        Me.LblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTitle.Appearance.Font = New System.Drawing.Font("FreesiaUPC", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblTitle.Appearance.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Appearance.Options.UseFont = True
        Me.LblTitle.Appearance.Options.UseForeColor = True
        Me.LblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LblTitle.Location = New System.Drawing.Point(15, 5)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(663, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GLLOCK  LOCK/UNLOCK เดือน/ปี"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.TbxYear)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Controls.Add(Me.checkAug)
        Me.PanelControl1.Controls.Add(Me.btnTest)
        Me.PanelControl1.Controls.Add(Me.GridControl1)
        Me.PanelControl1.Controls.Add(Me.checkJan)
        Me.PanelControl1.Controls.Add(Me.checkDec)
        Me.PanelControl1.Controls.Add(Me.checkJul)
        Me.PanelControl1.Controls.Add(Me.checkFeb)
        Me.PanelControl1.Controls.Add(Me.checkJun)
        Me.PanelControl1.Controls.Add(Me.checkNov)
        Me.PanelControl1.Controls.Add(Me.checkMay)
        Me.PanelControl1.Controls.Add(Me.checkMar)
        Me.PanelControl1.Controls.Add(Me.checkSep)
        Me.PanelControl1.Controls.Add(Me.checkOct)
        Me.PanelControl1.Controls.Add(Me.checkApr)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 66)
        Me.PanelControl1.LookAndFeel.SkinName = "The Asphalt World"
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(992, 522)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'TbxYear
        '
        Me.TbxYear.Appearance.Font = New System.Drawing.Font("FreesiaUPC", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TbxYear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TbxYear.Appearance.Options.UseFont = True
        Me.TbxYear.Appearance.Options.UseForeColor = True
        Me.TbxYear.Appearance.Options.UseTextOptions = True
        Me.TbxYear.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxYear.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TbxYear.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TbxYear.Location = New System.Drawing.Point(471, 40)
        Me.TbxYear.Name = "TbxYear"
        Me.TbxYear.Size = New System.Drawing.Size(178, 43)
        Me.TbxYear.TabIndex = 30
        Me.TbxYear.Text = "2008"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Location = New System.Drawing.Point(198, 405)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(136, 78)
        Me.PanelControl2.TabIndex = 28
        Me.PanelControl2.Text = "PanelControl2"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(17, 10)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl7.TabIndex = 29
        Me.LabelControl7.Text = "Note"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(39, 51)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl5.TabIndex = 27
        Me.LabelControl5.Text = "Unlock"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(17, 49)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(18, 18)
        Me.LabelControl6.TabIndex = 26
        Me.LabelControl6.Text = "    "
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Orange
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(17, 30)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl4.TabIndex = 24
        Me.LabelControl4.Text = "    "
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(39, 32)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl3.TabIndex = 25
        Me.LabelControl3.Text = "Locked"
        '
        'checkAug
        '
        Me.checkAug.Location = New System.Drawing.Point(658, 143)
        Me.checkAug.Name = "checkAug"
        Me.checkAug.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkAug.Properties.Appearance.Options.UseFont = True
        Me.checkAug.Properties.Caption = "August"
        Me.checkAug.Size = New System.Drawing.Size(138, 28)
        Me.checkAug.TabIndex = 16
        '
        'btnTest
        '
        Me.btnTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTest.Location = New System.Drawing.Point(844, 439)
        Me.btnTest.LookAndFeel.SkinName = "Money Twins 2"
        Me.btnTest.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 44)
        Me.btnTest.TabIndex = 21
        Me.btnTest.Text = "SAVE"
        '
        'GridControl1
        '
        Me.GridControl1.DataMember = "GL_YEARMONTH_LOCK"
        Me.GridControl1.DataSource = Me.LOCKDS
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(2, 2)
        Me.GridControl1.LookAndFeel.SkinName = "Money Twins 2"
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(163, 518)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'LOCKDS
        '
        Me.LOCKDS.DataSetName = "NewDataSet"
        Me.LOCKDS.Tables.AddRange(New System.Data.DataTable() {Me.LOCKTable})
        '
        'LOCKTable
        '
        Me.LOCKTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.LOCKTable.TableName = "GL_YEARMONTH_LOCK"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "LOCK_YEAR"
        Me.DataColumn1.ColumnName = "LOCK_YEAR"
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GridView1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colLOCK_YEAR})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewLines = False
        '
        'colLOCK_YEAR
        '
        Me.colLOCK_YEAR.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colLOCK_YEAR.AppearanceHeader.Options.UseFont = True
        Me.colLOCK_YEAR.AppearanceHeader.Options.UseTextOptions = True
        Me.colLOCK_YEAR.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLOCK_YEAR.Caption = "YEAR"
        Me.colLOCK_YEAR.FieldName = "LOCK_YEAR"
        Me.colLOCK_YEAR.Name = "colLOCK_YEAR"
        Me.colLOCK_YEAR.Visible = True
        Me.colLOCK_YEAR.VisibleIndex = 0
        '
        'checkJan
        '
        Me.checkJan.Location = New System.Drawing.Point(343, 100)
        Me.checkJan.Name = "checkJan"
        Me.checkJan.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkJan.Properties.Appearance.Options.UseFont = True
        Me.checkJan.Properties.Caption = "January"
        Me.checkJan.Size = New System.Drawing.Size(138, 28)
        Me.checkJan.TabIndex = 9
        '
        'checkDec
        '
        Me.checkDec.Location = New System.Drawing.Point(658, 315)
        Me.checkDec.Name = "checkDec"
        Me.checkDec.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkDec.Properties.Appearance.Options.UseFont = True
        Me.checkDec.Properties.Caption = "December"
        Me.checkDec.Size = New System.Drawing.Size(138, 28)
        Me.checkDec.TabIndex = 20
        '
        'checkJul
        '
        Me.checkJul.Location = New System.Drawing.Point(658, 100)
        Me.checkJul.Name = "checkJul"
        Me.checkJul.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkJul.Properties.Appearance.Options.UseFont = True
        Me.checkJul.Properties.Caption = "July"
        Me.checkJul.Size = New System.Drawing.Size(138, 28)
        Me.checkJul.TabIndex = 15
        '
        'checkFeb
        '
        Me.checkFeb.Location = New System.Drawing.Point(343, 143)
        Me.checkFeb.Name = "checkFeb"
        Me.checkFeb.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkFeb.Properties.Appearance.Options.UseFont = True
        Me.checkFeb.Properties.Caption = "February"
        Me.checkFeb.Size = New System.Drawing.Size(138, 28)
        Me.checkFeb.TabIndex = 10
        '
        'checkJun
        '
        Me.checkJun.Location = New System.Drawing.Point(343, 315)
        Me.checkJun.Name = "checkJun"
        Me.checkJun.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkJun.Properties.Appearance.Options.UseFont = True
        Me.checkJun.Properties.Caption = "June"
        Me.checkJun.Size = New System.Drawing.Size(138, 28)
        Me.checkJun.TabIndex = 14
        '
        'checkNov
        '
        Me.checkNov.Location = New System.Drawing.Point(658, 272)
        Me.checkNov.Name = "checkNov"
        Me.checkNov.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkNov.Properties.Appearance.Options.UseFont = True
        Me.checkNov.Properties.Caption = "November"
        Me.checkNov.Size = New System.Drawing.Size(138, 28)
        Me.checkNov.TabIndex = 19
        '
        'checkMay
        '
        Me.checkMay.Location = New System.Drawing.Point(343, 272)
        Me.checkMay.Name = "checkMay"
        Me.checkMay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkMay.Properties.Appearance.Options.UseFont = True
        Me.checkMay.Properties.Caption = "May"
        Me.checkMay.Size = New System.Drawing.Size(138, 28)
        Me.checkMay.TabIndex = 13
        '
        'checkMar
        '
        Me.checkMar.Location = New System.Drawing.Point(343, 186)
        Me.checkMar.Name = "checkMar"
        Me.checkMar.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkMar.Properties.Appearance.Options.UseFont = True
        Me.checkMar.Properties.Caption = "March"
        Me.checkMar.Size = New System.Drawing.Size(138, 28)
        Me.checkMar.TabIndex = 11
        '
        'checkSep
        '
        Me.checkSep.Location = New System.Drawing.Point(658, 186)
        Me.checkSep.Name = "checkSep"
        Me.checkSep.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkSep.Properties.Appearance.Options.UseFont = True
        Me.checkSep.Properties.Caption = "September"
        Me.checkSep.Size = New System.Drawing.Size(138, 28)
        Me.checkSep.TabIndex = 17
        '
        'checkOct
        '
        Me.checkOct.Location = New System.Drawing.Point(658, 229)
        Me.checkOct.Name = "checkOct"
        Me.checkOct.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkOct.Properties.Appearance.Options.UseFont = True
        Me.checkOct.Properties.Caption = "October"
        Me.checkOct.Size = New System.Drawing.Size(138, 28)
        Me.checkOct.TabIndex = 18
        '
        'checkApr
        '
        Me.checkApr.Location = New System.Drawing.Point(343, 229)
        Me.checkApr.Name = "checkApr"
        Me.checkApr.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.checkApr.Properties.Appearance.Options.UseFont = True
        Me.checkApr.Properties.Caption = "April"
        Me.checkApr.Size = New System.Drawing.Size(138, 28)
        Me.checkApr.TabIndex = 12
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 520)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 4
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(856, 12)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 2
        '
        'GLLOCK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 708)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GLLOCK"
        Me.Text = "GLLOCK"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.checkAug.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LOCKDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LOCKTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkJan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkDec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkJul.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkFeb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkJun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkNov.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkMay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkMar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkSep.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkOct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkApr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LOCKDS As System.Data.DataSet
    Friend WithEvents LOCKTable As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colLOCK_YEAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents checkJan As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkDec As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkNov As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkOct As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkSep As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkAug As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkJul As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkJun As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkMay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkApr As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkMar As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkFeb As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxYear As DevExpress.XtraEditors.LabelControl
End Class
