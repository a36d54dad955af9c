<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL09B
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
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.DataSet1 = New System.Data.DataSet
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn18 = New System.Data.DataColumn
        Me.DataColumn19 = New System.Data.DataColumn
        Me.DataColumn20 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colBOOK_NO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBOOK_NAME_THA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblAC6 = New DevExpress.XtraEditors.LabelControl
        Me.lblAC5 = New DevExpress.XtraEditors.LabelControl
        Me.lblAC4 = New DevExpress.XtraEditors.LabelControl
        Me.lblAC3 = New DevExpress.XtraEditors.LabelControl
        Me.lblAC2 = New DevExpress.XtraEditors.LabelControl
        Me.lblAC1 = New DevExpress.XtraEditors.LabelControl
        Me.TbxAC6 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAC5 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAC4 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAC3 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAC2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAC1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.TbxCOL6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.TbxCOL5 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.TbxCOL4 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.TbxCOL3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.TbxCOL2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.TbxCOL1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TbxDISPLAY3 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDISPLAY2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDISPLAY1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.TbxPRN_FLAG = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.TbxBK_ABBR = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.TbxBK_NAME2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.TbxBK_NAME1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.TbxBK_NO = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TbxAC6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAC5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAC4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAC3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAC2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAC1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOL6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOL5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOL4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOL3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOL2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCOL1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDISPLAY3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDISPLAY2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDISPLAY1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxPRN_FLAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBK_ABBR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBK_NAME2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBK_NAME1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBK_NO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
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
        Me.LblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LblTitle.Location = New System.Drawing.Point(15, 5)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(663, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GL09B แก้ไข แฟ้มโครงสร้างสมุดรายวัน"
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
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "GL_JOURNAL_TYPE"
        Me.GridControl1.DataSource = Me.DataSet1
        '
        '
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(12, 65)
        Me.GridControl1.LookAndFeel.SkinName = "Money Twins 2"
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(992, 180)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20})
        Me.DataTable1.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"BOOK_NO"}, True)})
        Me.DataTable1.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn1}
        Me.DataTable1.TableName = "GL_JOURNAL_TYPE"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.ColumnName = "BOOK_NO"
        Me.DataColumn1.DataType = GetType(System.UInt64)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "BOOK_NAME_THA"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "BOOK_NAME_ENG"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "BOOK_ABBR"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "PRN_FLAG"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "DISPLAY1"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "DISPLAY2"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "DISPLAY3"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "COL1"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "COL2"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "COL3"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "COL4"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "COL5"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "COL6"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "AC1"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "AC2"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "AC3"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "AC4"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "AC5"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "AC6"
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBOOK_NO, Me.colBOOK_NAME_THA})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewLines = False
        '
        'colBOOK_NO
        '
        Me.colBOOK_NO.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colBOOK_NO.AppearanceHeader.Options.UseFont = True
        Me.colBOOK_NO.AppearanceHeader.Options.UseTextOptions = True
        Me.colBOOK_NO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBOOK_NO.Caption = "BOOK NO."
        Me.colBOOK_NO.FieldName = "BOOK_NO"
        Me.colBOOK_NO.Name = "colBOOK_NO"
        Me.colBOOK_NO.OptionsColumn.FixedWidth = True
        Me.colBOOK_NO.Visible = True
        Me.colBOOK_NO.VisibleIndex = 0
        Me.colBOOK_NO.Width = 120
        '
        'colBOOK_NAME_THA
        '
        Me.colBOOK_NAME_THA.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colBOOK_NAME_THA.AppearanceHeader.Options.UseFont = True
        Me.colBOOK_NAME_THA.AppearanceHeader.Options.UseTextOptions = True
        Me.colBOOK_NAME_THA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBOOK_NAME_THA.Caption = "BOOK NAME"
        Me.colBOOK_NAME_THA.FieldName = "BOOK_NAME_THA"
        Me.colBOOK_NAME_THA.Name = "colBOOK_NAME_THA"
        Me.colBOOK_NAME_THA.Visible = True
        Me.colBOOK_NAME_THA.VisibleIndex = 1
        Me.colBOOK_NAME_THA.Width = 852
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.lblAC6)
        Me.PanelControl1.Controls.Add(Me.lblAC5)
        Me.PanelControl1.Controls.Add(Me.lblAC4)
        Me.PanelControl1.Controls.Add(Me.lblAC3)
        Me.PanelControl1.Controls.Add(Me.lblAC2)
        Me.PanelControl1.Controls.Add(Me.lblAC1)
        Me.PanelControl1.Controls.Add(Me.TbxAC6)
        Me.PanelControl1.Controls.Add(Me.TbxAC5)
        Me.PanelControl1.Controls.Add(Me.TbxAC4)
        Me.PanelControl1.Controls.Add(Me.TbxAC3)
        Me.PanelControl1.Controls.Add(Me.TbxAC2)
        Me.PanelControl1.Controls.Add(Me.TbxAC1)
        Me.PanelControl1.Controls.Add(Me.LabelControl20)
        Me.PanelControl1.Controls.Add(Me.LabelControl19)
        Me.PanelControl1.Controls.Add(Me.LabelControl18)
        Me.PanelControl1.Controls.Add(Me.LabelControl17)
        Me.PanelControl1.Controls.Add(Me.LabelControl16)
        Me.PanelControl1.Controls.Add(Me.LabelControl15)
        Me.PanelControl1.Controls.Add(Me.TbxCOL6)
        Me.PanelControl1.Controls.Add(Me.LabelControl14)
        Me.PanelControl1.Controls.Add(Me.TbxCOL5)
        Me.PanelControl1.Controls.Add(Me.LabelControl13)
        Me.PanelControl1.Controls.Add(Me.TbxCOL4)
        Me.PanelControl1.Controls.Add(Me.LabelControl12)
        Me.PanelControl1.Controls.Add(Me.TbxCOL3)
        Me.PanelControl1.Controls.Add(Me.LabelControl11)
        Me.PanelControl1.Controls.Add(Me.TbxCOL2)
        Me.PanelControl1.Controls.Add(Me.LabelControl10)
        Me.PanelControl1.Controls.Add(Me.TbxCOL1)
        Me.PanelControl1.Controls.Add(Me.LabelControl9)
        Me.PanelControl1.Controls.Add(Me.TbxDISPLAY3)
        Me.PanelControl1.Controls.Add(Me.TbxDISPLAY2)
        Me.PanelControl1.Controls.Add(Me.TbxDISPLAY1)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.TbxPRN_FLAG)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.TbxBK_ABBR)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.TbxBK_NAME2)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.TbxBK_NAME1)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.TbxBK_NO)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 253)
        Me.PanelControl1.LookAndFeel.SkinName = "Money Twins 2"
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(993, 377)
        Me.PanelControl1.TabIndex = 4
        Me.PanelControl1.Text = "PanelControl1"
        '
        'lblAC6
        '
        Me.lblAC6.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.lblAC6.Appearance.Options.UseForeColor = True
        Me.lblAC6.Location = New System.Drawing.Point(721, 352)
        Me.lblAC6.Name = "lblAC6"
        Me.lblAC6.Size = New System.Drawing.Size(30, 13)
        Me.lblAC6.TabIndex = 45
        Me.lblAC6.Text = "lblAC6"
        Me.lblAC6.Visible = False
        '
        'lblAC5
        '
        Me.lblAC5.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.lblAC5.Appearance.Options.UseForeColor = True
        Me.lblAC5.Location = New System.Drawing.Point(721, 326)
        Me.lblAC5.Name = "lblAC5"
        Me.lblAC5.Size = New System.Drawing.Size(30, 13)
        Me.lblAC5.TabIndex = 44
        Me.lblAC5.Text = "lblAC5"
        Me.lblAC5.Visible = False
        '
        'lblAC4
        '
        Me.lblAC4.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.lblAC4.Appearance.Options.UseForeColor = True
        Me.lblAC4.Location = New System.Drawing.Point(721, 300)
        Me.lblAC4.Name = "lblAC4"
        Me.lblAC4.Size = New System.Drawing.Size(30, 13)
        Me.lblAC4.TabIndex = 43
        Me.lblAC4.Text = "lblAC4"
        Me.lblAC4.Visible = False
        '
        'lblAC3
        '
        Me.lblAC3.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.lblAC3.Appearance.Options.UseForeColor = True
        Me.lblAC3.Location = New System.Drawing.Point(721, 275)
        Me.lblAC3.Name = "lblAC3"
        Me.lblAC3.Size = New System.Drawing.Size(30, 13)
        Me.lblAC3.TabIndex = 42
        Me.lblAC3.Text = "lblAC3"
        Me.lblAC3.Visible = False
        '
        'lblAC2
        '
        Me.lblAC2.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.lblAC2.Appearance.Options.UseForeColor = True
        Me.lblAC2.Location = New System.Drawing.Point(721, 249)
        Me.lblAC2.Name = "lblAC2"
        Me.lblAC2.Size = New System.Drawing.Size(30, 13)
        Me.lblAC2.TabIndex = 41
        Me.lblAC2.Text = "lblAC2"
        Me.lblAC2.Visible = False
        '
        'lblAC1
        '
        Me.lblAC1.Appearance.ForeColor = System.Drawing.Color.Brown
        Me.lblAC1.Appearance.Options.UseForeColor = True
        Me.lblAC1.Location = New System.Drawing.Point(721, 222)
        Me.lblAC1.Name = "lblAC1"
        Me.lblAC1.Size = New System.Drawing.Size(30, 13)
        Me.lblAC1.TabIndex = 40
        Me.lblAC1.Text = "lblAC1"
        Me.lblAC1.Visible = False
        '
        'TbxAC6
        '
        Me.TbxAC6.EnterMoveNextControl = True
        Me.TbxAC6.Location = New System.Drawing.Point(557, 348)
        Me.TbxAC6.Name = "TbxAC6"
        Me.TbxAC6.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAC6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAC6.Properties.Mask.EditMask = "[1-7][0-9]{5}"
        Me.TbxAC6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAC6.Size = New System.Drawing.Size(156, 20)
        Me.TbxAC6.TabIndex = 39
        Me.TbxAC6.Visible = False
        '
        'TbxAC5
        '
        Me.TbxAC5.EnterMoveNextControl = True
        Me.TbxAC5.Location = New System.Drawing.Point(557, 322)
        Me.TbxAC5.Name = "TbxAC5"
        Me.TbxAC5.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAC5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAC5.Properties.Mask.EditMask = "[1-7][0-9]{5}"
        Me.TbxAC5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAC5.Size = New System.Drawing.Size(156, 20)
        Me.TbxAC5.TabIndex = 35
        Me.TbxAC5.Visible = False
        '
        'TbxAC4
        '
        Me.TbxAC4.EnterMoveNextControl = True
        Me.TbxAC4.Location = New System.Drawing.Point(557, 296)
        Me.TbxAC4.Name = "TbxAC4"
        Me.TbxAC4.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAC4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAC4.Properties.Mask.EditMask = "[1-7][0-9]{5}"
        Me.TbxAC4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAC4.Size = New System.Drawing.Size(156, 20)
        Me.TbxAC4.TabIndex = 31
        Me.TbxAC4.Visible = False
        '
        'TbxAC3
        '
        Me.TbxAC3.EnterMoveNextControl = True
        Me.TbxAC3.Location = New System.Drawing.Point(557, 270)
        Me.TbxAC3.Name = "TbxAC3"
        Me.TbxAC3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAC3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAC3.Properties.Mask.EditMask = "[1-7][0-9]{5}"
        Me.TbxAC3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAC3.Size = New System.Drawing.Size(156, 20)
        Me.TbxAC3.TabIndex = 27
        Me.TbxAC3.Visible = False
        '
        'TbxAC2
        '
        Me.TbxAC2.EnterMoveNextControl = True
        Me.TbxAC2.Location = New System.Drawing.Point(557, 244)
        Me.TbxAC2.Name = "TbxAC2"
        Me.TbxAC2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAC2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAC2.Properties.Mask.EditMask = "[1-7][0-9]{5}"
        Me.TbxAC2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAC2.Size = New System.Drawing.Size(156, 20)
        Me.TbxAC2.TabIndex = 23
        Me.TbxAC2.Visible = False
        '
        'TbxAC1
        '
        Me.TbxAC1.EnterMoveNextControl = True
        Me.TbxAC1.Location = New System.Drawing.Point(557, 218)
        Me.TbxAC1.Name = "TbxAC1"
        Me.TbxAC1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAC1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAC1.Properties.Mask.EditMask = "[1-7][0-9]{5}"
        Me.TbxAC1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxAC1.Size = New System.Drawing.Size(156, 20)
        Me.TbxAC1.TabIndex = 19
        Me.TbxAC1.Visible = False
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(518, 350)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(34, 16)
        Me.LabelControl20.TabIndex = 38
        Me.LabelControl20.Text = "A/C #"
        Me.LabelControl20.Visible = False
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(518, 324)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(34, 16)
        Me.LabelControl19.TabIndex = 34
        Me.LabelControl19.Text = "A/C #"
        Me.LabelControl19.Visible = False
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(518, 298)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(34, 16)
        Me.LabelControl18.TabIndex = 30
        Me.LabelControl18.Text = "A/C #"
        Me.LabelControl18.Visible = False
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(518, 273)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(34, 16)
        Me.LabelControl17.TabIndex = 26
        Me.LabelControl17.Text = "A/C #"
        Me.LabelControl17.Visible = False
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(518, 247)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(34, 16)
        Me.LabelControl16.TabIndex = 22
        Me.LabelControl16.Text = "A/C #"
        Me.LabelControl16.Visible = False
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(518, 221)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(34, 16)
        Me.LabelControl15.TabIndex = 18
        Me.LabelControl15.Text = "A/C #"
        Me.LabelControl15.Visible = False
        '
        'TbxCOL6
        '
        Me.TbxCOL6.EnterMoveNextControl = True
        Me.TbxCOL6.Location = New System.Drawing.Point(177, 348)
        Me.TbxCOL6.Name = "TbxCOL6"
        Me.TbxCOL6.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCOL6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOL6.Size = New System.Drawing.Size(319, 20)
        Me.TbxCOL6.TabIndex = 37
        Me.TbxCOL6.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(39, 350)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(129, 16)
        Me.LabelControl14.TabIndex = 36
        Me.LabelControl14.Text = "PRINT HEADING COL-6"
        Me.LabelControl14.Visible = False
        '
        'TbxCOL5
        '
        Me.TbxCOL5.EnterMoveNextControl = True
        Me.TbxCOL5.Location = New System.Drawing.Point(177, 322)
        Me.TbxCOL5.Name = "TbxCOL5"
        Me.TbxCOL5.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCOL5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOL5.Size = New System.Drawing.Size(319, 20)
        Me.TbxCOL5.TabIndex = 33
        Me.TbxCOL5.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(39, 324)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(129, 16)
        Me.LabelControl13.TabIndex = 32
        Me.LabelControl13.Text = "PRINT HEADING COL-5"
        Me.LabelControl13.Visible = False
        '
        'TbxCOL4
        '
        Me.TbxCOL4.EnterMoveNextControl = True
        Me.TbxCOL4.Location = New System.Drawing.Point(177, 296)
        Me.TbxCOL4.Name = "TbxCOL4"
        Me.TbxCOL4.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCOL4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOL4.Size = New System.Drawing.Size(319, 20)
        Me.TbxCOL4.TabIndex = 29
        Me.TbxCOL4.Visible = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(39, 298)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(129, 16)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "PRINT HEADING COL-4"
        Me.LabelControl12.Visible = False
        '
        'TbxCOL3
        '
        Me.TbxCOL3.EnterMoveNextControl = True
        Me.TbxCOL3.Location = New System.Drawing.Point(177, 270)
        Me.TbxCOL3.Name = "TbxCOL3"
        Me.TbxCOL3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCOL3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOL3.Size = New System.Drawing.Size(319, 20)
        Me.TbxCOL3.TabIndex = 25
        Me.TbxCOL3.Visible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(39, 273)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(129, 16)
        Me.LabelControl11.TabIndex = 24
        Me.LabelControl11.Text = "PRINT HEADING COL-3"
        Me.LabelControl11.Visible = False
        '
        'TbxCOL2
        '
        Me.TbxCOL2.EnterMoveNextControl = True
        Me.TbxCOL2.Location = New System.Drawing.Point(177, 244)
        Me.TbxCOL2.Name = "TbxCOL2"
        Me.TbxCOL2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCOL2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOL2.Size = New System.Drawing.Size(319, 20)
        Me.TbxCOL2.TabIndex = 21
        Me.TbxCOL2.Visible = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(39, 247)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(129, 16)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "PRINT HEADING COL-2"
        Me.LabelControl10.Visible = False
        '
        'TbxCOL1
        '
        Me.TbxCOL1.EnterMoveNextControl = True
        Me.TbxCOL1.Location = New System.Drawing.Point(177, 218)
        Me.TbxCOL1.Name = "TbxCOL1"
        Me.TbxCOL1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCOL1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCOL1.Size = New System.Drawing.Size(319, 20)
        Me.TbxCOL1.TabIndex = 17
        Me.TbxCOL1.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(39, 221)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(129, 16)
        Me.LabelControl9.TabIndex = 16
        Me.LabelControl9.Text = "PRINT HEADING COL-1"
        Me.LabelControl9.Visible = False
        '
        'TbxDISPLAY3
        '
        Me.TbxDISPLAY3.EnterMoveNextControl = True
        Me.TbxDISPLAY3.Location = New System.Drawing.Point(177, 192)
        Me.TbxDISPLAY3.Name = "TbxDISPLAY3"
        Me.TbxDISPLAY3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDISPLAY3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDISPLAY3.Size = New System.Drawing.Size(319, 20)
        Me.TbxDISPLAY3.TabIndex = 15
        '
        'TbxDISPLAY2
        '
        Me.TbxDISPLAY2.EnterMoveNextControl = True
        Me.TbxDISPLAY2.Location = New System.Drawing.Point(177, 166)
        Me.TbxDISPLAY2.Name = "TbxDISPLAY2"
        Me.TbxDISPLAY2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDISPLAY2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDISPLAY2.Size = New System.Drawing.Size(319, 20)
        Me.TbxDISPLAY2.TabIndex = 13
        '
        'TbxDISPLAY1
        '
        Me.TbxDISPLAY1.EnterMoveNextControl = True
        Me.TbxDISPLAY1.Location = New System.Drawing.Point(177, 140)
        Me.TbxDISPLAY1.Name = "TbxDISPLAY1"
        Me.TbxDISPLAY1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDISPLAY1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDISPLAY1.Size = New System.Drawing.Size(319, 20)
        Me.TbxDISPLAY1.TabIndex = 11
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(40, 195)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(128, 16)
        Me.LabelControl8.TabIndex = 14
        Me.LabelControl8.Text = "Display Message Col-3"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(40, 169)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(128, 16)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Display Message Col-2"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(40, 144)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(128, 16)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Display Message Col-1"
        '
        'TbxPRN_FLAG
        '
        Me.TbxPRN_FLAG.EnterMoveNextControl = True
        Me.TbxPRN_FLAG.Location = New System.Drawing.Point(177, 114)
        Me.TbxPRN_FLAG.Name = "TbxPRN_FLAG"
        Me.TbxPRN_FLAG.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxPRN_FLAG.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxPRN_FLAG.Properties.Mask.EditMask = "Y|N"
        Me.TbxPRN_FLAG.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxPRN_FLAG.Size = New System.Drawing.Size(28, 20)
        Me.TbxPRN_FLAG.TabIndex = 9
        Me.TbxPRN_FLAG.Visible = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(29, 116)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(139, 16)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "พิมพ์แบบ 2 คอลัมน์ (Y/N)"
        Me.LabelControl5.Visible = False
        '
        'TbxBK_ABBR
        '
        Me.TbxBK_ABBR.EnterMoveNextControl = True
        Me.TbxBK_ABBR.Location = New System.Drawing.Point(177, 88)
        Me.TbxBK_ABBR.Name = "TbxBK_ABBR"
        Me.TbxBK_ABBR.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxBK_ABBR.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxBK_ABBR.Size = New System.Drawing.Size(145, 20)
        Me.TbxBK_ABBR.TabIndex = 7
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(24, 90)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(144, 16)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "ชื่อย่อ (Abbreviate Name)"
        '
        'TbxBK_NAME2
        '
        Me.TbxBK_NAME2.EnterMoveNextControl = True
        Me.TbxBK_NAME2.Location = New System.Drawing.Point(177, 62)
        Me.TbxBK_NAME2.Name = "TbxBK_NAME2"
        Me.TbxBK_NAME2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxBK_NAME2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxBK_NAME2.Size = New System.Drawing.Size(536, 20)
        Me.TbxBK_NAME2.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(75, 65)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Name of Journal"
        '
        'TbxBK_NAME1
        '
        Me.TbxBK_NAME1.EnterMoveNextControl = True
        Me.TbxBK_NAME1.Location = New System.Drawing.Point(177, 36)
        Me.TbxBK_NAME1.Name = "TbxBK_NAME1"
        Me.TbxBK_NAME1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxBK_NAME1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxBK_NAME1.Size = New System.Drawing.Size(536, 20)
        Me.TbxBK_NAME1.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(101, 39)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "ชื่อสมุดบัญชี"
        '
        'TbxBK_NO
        '
        Me.TbxBK_NO.Enabled = False
        Me.TbxBK_NO.EnterMoveNextControl = True
        Me.TbxBK_NO.Location = New System.Drawing.Point(177, 10)
        Me.TbxBK_NO.Name = "TbxBK_NO"
        Me.TbxBK_NO.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxBK_NO.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxBK_NO.Size = New System.Drawing.Size(40, 20)
        Me.TbxBK_NO.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(115, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(53, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "สมุดเล่มที่"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.BtnClear)
        Me.PanelControl2.Controls.Add(Me.BtnSave)
        Me.PanelControl2.Location = New System.Drawing.Point(788, 636)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(217, 46)
        Me.PanelControl2.TabIndex = 30
        Me.PanelControl2.Text = "PanelControl2"
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(111, 5)
        Me.BtnClear.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(100, 36)
        Me.BtnClear.TabIndex = 1
        Me.BtnClear.Text = "CLEAR"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(5, 5)
        Me.BtnSave.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 36)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "SAVE"
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'GL09B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 694)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL09B"
        Me.Text = "GL09B"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TbxAC6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAC5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAC4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAC3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAC2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAC1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOL6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOL5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOL4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOL3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOL2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCOL1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDISPLAY3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDISPLAY2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDISPLAY1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxPRN_FLAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBK_ABBR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBK_NAME2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBK_NAME1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBK_NO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TbxBK_NAME1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxBK_NO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxDISPLAY3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxDISPLAY2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxDISPLAY1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxPRN_FLAG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxBK_ABBR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxBK_NAME2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOL6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOL5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOL4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOL3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOL2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxCOL1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAC6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAC5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAC4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAC3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAC2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAC1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents colBOOK_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBOOK_NAME_THA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblAC6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAC5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAC4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAC3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAC2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAC1 As DevExpress.XtraEditors.LabelControl
End Class
