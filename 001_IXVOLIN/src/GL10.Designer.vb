<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL10
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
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
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.lblCustNo = New DevExpress.XtraEditors.LabelControl
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton
        Me.tbxCustName = New DevExpress.XtraEditors.TextEdit
        Me.tbxCustCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.btnSAVE = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.DataSet1 = New System.Data.DataSet
        Me.GL_CUSTOMER_CHART_MAP = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.GL_CHART = New System.Data.DataTable
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.GL_SALES_JOURNAL_MAPPING = New System.Data.DataTable
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCUST_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCUST_NAME = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colACC_RECEIVABLE_NO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colREMARK = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.tbxYear = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.tbxCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxCustCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GL_CUSTOMER_CHART_MAP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GL_CHART, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GL_SALES_JOURNAL_MAPPING, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlTitle.Size = New System.Drawing.Size(686, 47)
        Me.PnlTitle.TabIndex = 2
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
        Me.LblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LblTitle.Location = New System.Drawing.Point(17, 5)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(566, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GL10  Sales Journal Mapping"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Controls.Add(Me.lblCustNo)
        Me.PanelControl1.Controls.Add(Me.btnAddNew)
        Me.PanelControl1.Controls.Add(Me.tbxCustName)
        Me.PanelControl1.Controls.Add(Me.tbxCustCode)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.btnSAVE)
        Me.PanelControl1.Controls.Add(Me.GridControl1)
        Me.PanelControl1.Controls.Add(Me.tbxYear)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 65)
        Me.PanelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(686, 460)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Appearance.Options.UseFont = True
        Me.btnRefresh.Location = New System.Drawing.Point(595, 411)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(85, 43)
        Me.btnRefresh.TabIndex = 9
        Me.btnRefresh.Text = "รีเฟรชหน้าจอ"
        '
        'lblCustNo
        '
        Me.lblCustNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCustNo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblCustNo.Appearance.Options.UseFont = True
        Me.lblCustNo.Location = New System.Drawing.Point(11, 411)
        Me.lblCustNo.Name = "lblCustNo"
        Me.lblCustNo.Size = New System.Drawing.Size(88, 16)
        Me.lblCustNo.TabIndex = 8
        Me.lblCustNo.Text = "text message"
        '
        'btnAddNew
        '
        Me.btnAddNew.Location = New System.Drawing.Point(573, 46)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(75, 23)
        Me.btnAddNew.TabIndex = 7
        Me.btnAddNew.Text = "เพิ่มลูกค้า"
        '
        'tbxCustName
        '
        Me.tbxCustName.Enabled = False
        Me.tbxCustName.Location = New System.Drawing.Point(164, 47)
        Me.tbxCustName.Name = "tbxCustName"
        Me.tbxCustName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbxCustName.Properties.Appearance.Options.UseFont = True
        Me.tbxCustName.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.LightGray
        Me.tbxCustName.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbxCustName.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxCustName.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxCustName.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxCustName.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxCustName.Size = New System.Drawing.Size(403, 22)
        Me.tbxCustName.TabIndex = 6
        '
        'tbxCustCode
        '
        Me.tbxCustCode.EnterMoveNextControl = True
        Me.tbxCustCode.Location = New System.Drawing.Point(97, 47)
        Me.tbxCustCode.Name = "tbxCustCode"
        Me.tbxCustCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.tbxCustCode.Properties.Appearance.Options.UseFont = True
        Me.tbxCustCode.Size = New System.Drawing.Size(61, 22)
        Me.tbxCustCode.TabIndex = 5
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(17, 50)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Cust Code :"
        '
        'btnSAVE
        '
        Me.btnSAVE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSAVE.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSAVE.Appearance.Options.UseFont = True
        Me.btnSAVE.Location = New System.Drawing.Point(504, 411)
        Me.btnSAVE.Name = "btnSAVE"
        Me.btnSAVE.Size = New System.Drawing.Size(85, 43)
        Me.btnSAVE.TabIndex = 3
        Me.btnSAVE.Text = "บันทึก"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "salesJournalTable"
        Me.GridControl1.DataSource = Me.DataSet1
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(6, 77)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1, Me.RepositoryItemComboBox1, Me.RepositoryItemComboBox2, Me.RepositoryItemTextEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(674, 328)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.GL_CUSTOMER_CHART_MAP, Me.GL_CHART, Me.GL_SALES_JOURNAL_MAPPING})
        '
        'GL_CUSTOMER_CHART_MAP
        '
        Me.GL_CUSTOMER_CHART_MAP.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.GL_CUSTOMER_CHART_MAP.TableName = "GL_CUSTOMER_CHART_MAP"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "CUST_CODE"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ACC_YEAR"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "ACC_NO"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "REMARK"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "USER_ID"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "UPDATE_DATE"
        '
        'GL_CHART
        '
        Me.GL_CHART.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn7, Me.DataColumn8})
        Me.GL_CHART.TableName = "GL_CHART"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ACC_NO"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "ACC_NAME_ENG"
        '
        'GL_SALES_JOURNAL_MAPPING
        '
        Me.GL_SALES_JOURNAL_MAPPING.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn17, Me.DataColumn15, Me.DataColumn9})
        Me.GL_SALES_JOURNAL_MAPPING.TableName = "salesJournalTable"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ITEM_NO"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "CONSIGN_OWNSTOCK"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "MAT_ABV"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "ACC_RECEIVABLE_NO"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "ACC_REVENUE_NO"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "REMARK"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "CUST_NAME"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "CUST_CODE"
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCUST_CODE, Me.colCUST_NAME, Me.colACC_RECEIVABLE_NO, Me.colREMARK})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowColumnResizing = False
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewLines = False
        '
        'colCUST_CODE
        '
        Me.colCUST_CODE.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colCUST_CODE.AppearanceCell.Options.UseFont = True
        Me.colCUST_CODE.AppearanceHeader.BackColor = System.Drawing.Color.Gainsboro
        Me.colCUST_CODE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colCUST_CODE.AppearanceHeader.ForeColor = System.Drawing.Color.Navy
        Me.colCUST_CODE.AppearanceHeader.Options.UseBackColor = True
        Me.colCUST_CODE.AppearanceHeader.Options.UseFont = True
        Me.colCUST_CODE.AppearanceHeader.Options.UseForeColor = True
        Me.colCUST_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.colCUST_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCUST_CODE.Caption = "Cust Code"
        Me.colCUST_CODE.FieldName = "CUST_CODE"
        Me.colCUST_CODE.Name = "colCUST_CODE"
        Me.colCUST_CODE.OptionsColumn.AllowEdit = False
        Me.colCUST_CODE.OptionsColumn.AllowFocus = False
        Me.colCUST_CODE.Visible = True
        Me.colCUST_CODE.VisibleIndex = 0
        Me.colCUST_CODE.Width = 95
        '
        'colCUST_NAME
        '
        Me.colCUST_NAME.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colCUST_NAME.AppearanceHeader.Options.UseFont = True
        Me.colCUST_NAME.AppearanceHeader.Options.UseTextOptions = True
        Me.colCUST_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCUST_NAME.Caption = "Cust Name"
        Me.colCUST_NAME.FieldName = "CUST_NAME"
        Me.colCUST_NAME.Name = "colCUST_NAME"
        Me.colCUST_NAME.OptionsColumn.AllowEdit = False
        Me.colCUST_NAME.OptionsColumn.AllowFocus = False
        Me.colCUST_NAME.Visible = True
        Me.colCUST_NAME.VisibleIndex = 1
        Me.colCUST_NAME.Width = 249
        '
        'colACC_RECEIVABLE_NO
        '
        Me.colACC_RECEIVABLE_NO.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colACC_RECEIVABLE_NO.AppearanceHeader.Options.UseFont = True
        Me.colACC_RECEIVABLE_NO.AppearanceHeader.Options.UseTextOptions = True
        Me.colACC_RECEIVABLE_NO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colACC_RECEIVABLE_NO.Caption = "A/C Receivable #"
        Me.colACC_RECEIVABLE_NO.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colACC_RECEIVABLE_NO.FieldName = "ACC_RECEIVABLE_NO"
        Me.colACC_RECEIVABLE_NO.Name = "colACC_RECEIVABLE_NO"
        Me.colACC_RECEIVABLE_NO.Visible = True
        Me.colACC_RECEIVABLE_NO.VisibleIndex = 2
        Me.colACC_RECEIVABLE_NO.Width = 124
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ACC_NO", "Acc #", 50), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ACC_NAME_ENG", "Name", 200)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        'colREMARK
        '
        Me.colREMARK.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colREMARK.AppearanceHeader.Options.UseFont = True
        Me.colREMARK.AppearanceHeader.Options.UseTextOptions = True
        Me.colREMARK.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colREMARK.Caption = "REMARK"
        Me.colREMARK.FieldName = "REMARK"
        Me.colREMARK.Name = "colREMARK"
        Me.colREMARK.Visible = True
        Me.colREMARK.VisibleIndex = 3
        Me.colREMARK.Width = 202
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"ALL", "CON", "OWN"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"ALL", "CR", "HR", "EG", "OT", "GI"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "[1-9]{1,2}"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'tbxYear
        '
        Me.tbxYear.EditValue = ""
        Me.tbxYear.Enabled = False
        Me.tbxYear.EnterMoveNextControl = True
        Me.tbxYear.Location = New System.Drawing.Point(79, 12)
        Me.tbxYear.Name = "tbxYear"
        Me.tbxYear.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxYear.Properties.Appearance.Options.UseFont = True
        Me.tbxYear.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.Silver
        Me.tbxYear.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxYear.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxYear.Size = New System.Drawing.Size(61, 29)
        Me.tbxYear.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(17, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(56, 23)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Year :"
        '
        'GL10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 537)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GL10 - Sales Journal Mapping"
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.tbxCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxCustCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GL_CUSTOMER_CHART_MAP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GL_CHART, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GL_SALES_JOURNAL_MAPPING, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents tbxYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSAVE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents GL_CUSTOMER_CHART_MAP As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents GL_CHART As System.Data.DataTable
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents GL_SALES_JOURNAL_MAPPING As System.Data.DataTable
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents colCUST_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxCustName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxCustCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents colCUST_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colACC_RECEIVABLE_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colREMARK As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents lblCustNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
End Class
