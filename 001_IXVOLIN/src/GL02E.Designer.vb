<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL02E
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
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        Me.PnlTitle = New DevExpress.XtraEditors.PanelControl
        Me.LblTitle = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.tbxCustNameTo = New DevExpress.XtraEditors.TextEdit
        Me.tbxCustNameFrom = New DevExpress.XtraEditors.TextEdit
        Me.tbxStartNo = New DevExpress.XtraEditors.TextEdit
        Me.spinDigit = New DevExpress.XtraEditors.SpinEdit
        Me.tbxPattern = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.DataSet1 = New System.Data.DataSet
        Me.journalTable = New System.Data.DataTable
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
        Me.BandedGridView1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.colACC_YEAR = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colACC_MONTH = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colCUST_CODE = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colTRANS_NO = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.GridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.colTOTAL_WT = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colTOTAL_AMT = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colTOTAL_VAT = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.GridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.colRUNNING_PATTERN = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colRUNNING_DIGIT = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colRUNNING_BEGIN = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.btnExecute = New DevExpress.XtraEditors.SimpleButton
        Me.tbxCustCodeTo = New DevExpress.XtraEditors.TextEdit
        Me.tbxCustCodeFrom = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.tbxCustNameTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxCustNameFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxStartNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinDigit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxPattern.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.journalTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandedGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxCustCodeTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxCustCodeFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(694, 12)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 2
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
        Me.PnlTitle.Size = New System.Drawing.Size(676, 47)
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
        Me.LblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LblTitle.Location = New System.Drawing.Point(15, 5)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(633, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GL02E  Automatic Debit/Credit Note Journal"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.btnClear)
        Me.PanelControl1.Controls.Add(Me.tbxCustNameTo)
        Me.PanelControl1.Controls.Add(Me.tbxCustNameFrom)
        Me.PanelControl1.Controls.Add(Me.tbxStartNo)
        Me.PanelControl1.Controls.Add(Me.spinDigit)
        Me.PanelControl1.Controls.Add(Me.tbxPattern)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.GridControl1)
        Me.PanelControl1.Controls.Add(Me.btnExecute)
        Me.PanelControl1.Controls.Add(Me.tbxCustCodeTo)
        Me.PanelControl1.Controls.Add(Me.tbxCustCodeFrom)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 66)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(831, 436)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Location = New System.Drawing.Point(732, 103)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 47)
        Me.btnClear.TabIndex = 23
        Me.btnClear.Text = "Clear"
        '
        'tbxCustNameTo
        '
        Me.tbxCustNameTo.Enabled = False
        Me.tbxCustNameTo.Location = New System.Drawing.Point(197, 33)
        Me.tbxCustNameTo.Name = "tbxCustNameTo"
        Me.tbxCustNameTo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxCustNameTo.Properties.Appearance.Options.UseFont = True
        Me.tbxCustNameTo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.LightGray
        Me.tbxCustNameTo.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxCustNameTo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxCustNameTo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxCustNameTo.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxCustNameTo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxCustNameTo.Size = New System.Drawing.Size(393, 22)
        Me.tbxCustNameTo.TabIndex = 22
        '
        'tbxCustNameFrom
        '
        Me.tbxCustNameFrom.Enabled = False
        Me.tbxCustNameFrom.Location = New System.Drawing.Point(197, 5)
        Me.tbxCustNameFrom.Name = "tbxCustNameFrom"
        Me.tbxCustNameFrom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxCustNameFrom.Properties.Appearance.Options.UseFont = True
        Me.tbxCustNameFrom.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.LightGray
        Me.tbxCustNameFrom.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxCustNameFrom.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxCustNameFrom.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxCustNameFrom.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxCustNameFrom.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxCustNameFrom.Size = New System.Drawing.Size(393, 22)
        Me.tbxCustNameFrom.TabIndex = 21
        '
        'tbxStartNo
        '
        Me.tbxStartNo.EditValue = "1"
        Me.tbxStartNo.Location = New System.Drawing.Point(130, 117)
        Me.tbxStartNo.Name = "tbxStartNo"
        Me.tbxStartNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStartNo.Properties.Appearance.Options.UseFont = True
        Me.tbxStartNo.Properties.Mask.EditMask = "\d+"
        Me.tbxStartNo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxStartNo.Size = New System.Drawing.Size(127, 22)
        Me.tbxStartNo.TabIndex = 20
        '
        'spinDigit
        '
        Me.spinDigit.EditValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinDigit.Location = New System.Drawing.Point(130, 89)
        Me.spinDigit.Name = "spinDigit"
        Me.spinDigit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spinDigit.Properties.Appearance.Options.UseFont = True
        Me.spinDigit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinDigit.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.spinDigit.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinDigit.Size = New System.Drawing.Size(45, 22)
        Me.spinDigit.TabIndex = 19
        '
        'tbxPattern
        '
        Me.tbxPattern.EditValue = "GJ9999"
        Me.tbxPattern.Location = New System.Drawing.Point(130, 61)
        Me.tbxPattern.Name = "tbxPattern"
        Me.tbxPattern.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxPattern.Properties.Appearance.Options.UseFont = True
        Me.tbxPattern.Size = New System.Drawing.Size(127, 22)
        Me.tbxPattern.TabIndex = 18
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(40, 121)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl5.TabIndex = 17
        Me.LabelControl5.Text = "Start at No. :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(68, 92)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(57, 16)
        Me.LabelControl4.TabIndex = 16
        Me.LabelControl4.Text = "Digit(s) :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(10, 65)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(115, 16)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Running Pattern :"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "JOURNAL"
        Me.GridControl1.DataSource = Me.DataSet1
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(6, 158)
        Me.GridControl1.MainView = Me.BandedGridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(819, 272)
        Me.GridControl1.TabIndex = 14
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BandedGridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.journalTable})
        '
        'journalTable
        '
        Me.journalTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.journalTable.TableName = "JOURNAL"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ACC_YEAR"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ACC_MONTH"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "CUST_CODE"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "TRANS_NO"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "TOTAL_WT"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "TOTAL_AMT"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "TOTAL_VAT"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "RUNNING_PATTERN"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "RUNNING_DIGIT"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "RUNNING_BEGIN"
        '
        'BandedGridView1
        '
        Me.BandedGridView1.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1, Me.GridBand2, Me.GridBand3})
        Me.BandedGridView1.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colACC_YEAR, Me.colACC_MONTH, Me.colCUST_CODE, Me.colTRANS_NO, Me.colTOTAL_WT, Me.colTOTAL_AMT, Me.colTOTAL_VAT, Me.colRUNNING_PATTERN, Me.colRUNNING_DIGIT, Me.colRUNNING_BEGIN})
        Me.BandedGridView1.GridControl = Me.GridControl1
        Me.BandedGridView1.Name = "BandedGridView1"
        Me.BandedGridView1.OptionsView.ShowDetailButtons = False
        Me.BandedGridView1.OptionsView.ShowGroupPanel = False
        Me.BandedGridView1.OptionsView.ShowIndicator = False
        Me.BandedGridView1.OptionsView.ShowPreviewLines = False
        '
        'GridBand1
        '
        Me.GridBand1.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridBand1.AppearanceHeader.Options.UseFont = True
        Me.GridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand1.Caption = "Data"
        Me.GridBand1.Columns.Add(Me.colACC_YEAR)
        Me.GridBand1.Columns.Add(Me.colACC_MONTH)
        Me.GridBand1.Columns.Add(Me.colCUST_CODE)
        Me.GridBand1.Columns.Add(Me.colTRANS_NO)
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.Width = 300
        '
        'colACC_YEAR
        '
        Me.colACC_YEAR.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colACC_YEAR.AppearanceHeader.Options.UseFont = True
        Me.colACC_YEAR.AppearanceHeader.Options.UseTextOptions = True
        Me.colACC_YEAR.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colACC_YEAR.Caption = "Year"
        Me.colACC_YEAR.FieldName = "ACC_YEAR"
        Me.colACC_YEAR.Name = "colACC_YEAR"
        Me.colACC_YEAR.OptionsColumn.AllowEdit = False
        Me.colACC_YEAR.Visible = True
        '
        'colACC_MONTH
        '
        Me.colACC_MONTH.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colACC_MONTH.AppearanceHeader.Options.UseFont = True
        Me.colACC_MONTH.AppearanceHeader.Options.UseTextOptions = True
        Me.colACC_MONTH.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colACC_MONTH.Caption = "Month"
        Me.colACC_MONTH.FieldName = "ACC_MONTH"
        Me.colACC_MONTH.Name = "colACC_MONTH"
        Me.colACC_MONTH.OptionsColumn.AllowEdit = False
        Me.colACC_MONTH.Visible = True
        '
        'colCUST_CODE
        '
        Me.colCUST_CODE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colCUST_CODE.AppearanceHeader.Options.UseFont = True
        Me.colCUST_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.colCUST_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCUST_CODE.Caption = "Cust Code"
        Me.colCUST_CODE.FieldName = "CUST_CODE"
        Me.colCUST_CODE.Name = "colCUST_CODE"
        Me.colCUST_CODE.OptionsColumn.AllowEdit = False
        Me.colCUST_CODE.Visible = True
        '
        'colTRANS_NO
        '
        Me.colTRANS_NO.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colTRANS_NO.AppearanceHeader.Options.UseFont = True
        Me.colTRANS_NO.AppearanceHeader.Options.UseTextOptions = True
        Me.colTRANS_NO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTRANS_NO.Caption = "Trans #"
        Me.colTRANS_NO.FieldName = "TRANS_NO"
        Me.colTRANS_NO.Name = "colTRANS_NO"
        Me.colTRANS_NO.OptionsColumn.AllowEdit = False
        Me.colTRANS_NO.Visible = True
        '
        'GridBand2
        '
        Me.GridBand2.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridBand2.AppearanceHeader.Options.UseFont = True
        Me.GridBand2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand2.Caption = "Total"
        Me.GridBand2.Columns.Add(Me.colTOTAL_WT)
        Me.GridBand2.Columns.Add(Me.colTOTAL_AMT)
        Me.GridBand2.Columns.Add(Me.colTOTAL_VAT)
        Me.GridBand2.Name = "GridBand2"
        Me.GridBand2.Width = 225
        '
        'colTOTAL_WT
        '
        Me.colTOTAL_WT.AppearanceCell.Options.UseTextOptions = True
        Me.colTOTAL_WT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colTOTAL_WT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colTOTAL_WT.AppearanceHeader.Options.UseFont = True
        Me.colTOTAL_WT.AppearanceHeader.Options.UseTextOptions = True
        Me.colTOTAL_WT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTOTAL_WT.Caption = "Weight"
        Me.colTOTAL_WT.FieldName = "TOTAL_WT"
        Me.colTOTAL_WT.Name = "colTOTAL_WT"
        Me.colTOTAL_WT.Visible = True
        '
        'colTOTAL_AMT
        '
        Me.colTOTAL_AMT.AppearanceCell.Options.UseTextOptions = True
        Me.colTOTAL_AMT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colTOTAL_AMT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colTOTAL_AMT.AppearanceHeader.Options.UseFont = True
        Me.colTOTAL_AMT.AppearanceHeader.Options.UseTextOptions = True
        Me.colTOTAL_AMT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTOTAL_AMT.Caption = "Amount"
        Me.colTOTAL_AMT.FieldName = "TOTAL_AMT"
        Me.colTOTAL_AMT.Name = "colTOTAL_AMT"
        Me.colTOTAL_AMT.Visible = True
        '
        'colTOTAL_VAT
        '
        Me.colTOTAL_VAT.AppearanceCell.Options.UseTextOptions = True
        Me.colTOTAL_VAT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colTOTAL_VAT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colTOTAL_VAT.AppearanceHeader.Options.UseFont = True
        Me.colTOTAL_VAT.AppearanceHeader.Options.UseTextOptions = True
        Me.colTOTAL_VAT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTOTAL_VAT.Caption = "Vat"
        Me.colTOTAL_VAT.FieldName = "TOTAL_VAT"
        Me.colTOTAL_VAT.Name = "colTOTAL_VAT"
        Me.colTOTAL_VAT.Visible = True
        '
        'GridBand3
        '
        Me.GridBand3.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridBand3.AppearanceHeader.Options.UseFont = True
        Me.GridBand3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand3.Caption = "Pattern"
        Me.GridBand3.Columns.Add(Me.colRUNNING_PATTERN)
        Me.GridBand3.Columns.Add(Me.colRUNNING_DIGIT)
        Me.GridBand3.Columns.Add(Me.colRUNNING_BEGIN)
        Me.GridBand3.Name = "GridBand3"
        Me.GridBand3.Width = 225
        '
        'colRUNNING_PATTERN
        '
        Me.colRUNNING_PATTERN.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colRUNNING_PATTERN.AppearanceHeader.Options.UseFont = True
        Me.colRUNNING_PATTERN.AppearanceHeader.Options.UseTextOptions = True
        Me.colRUNNING_PATTERN.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRUNNING_PATTERN.Caption = "Prefix"
        Me.colRUNNING_PATTERN.FieldName = "RUNNING_PATTERN"
        Me.colRUNNING_PATTERN.Name = "colRUNNING_PATTERN"
        Me.colRUNNING_PATTERN.OptionsColumn.AllowEdit = False
        Me.colRUNNING_PATTERN.Visible = True
        '
        'colRUNNING_DIGIT
        '
        Me.colRUNNING_DIGIT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colRUNNING_DIGIT.AppearanceHeader.Options.UseFont = True
        Me.colRUNNING_DIGIT.AppearanceHeader.Options.UseTextOptions = True
        Me.colRUNNING_DIGIT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRUNNING_DIGIT.Caption = "Digit"
        Me.colRUNNING_DIGIT.FieldName = "RUNNING_DIGIT"
        Me.colRUNNING_DIGIT.Name = "colRUNNING_DIGIT"
        Me.colRUNNING_DIGIT.OptionsColumn.AllowEdit = False
        Me.colRUNNING_DIGIT.Visible = True
        '
        'colRUNNING_BEGIN
        '
        Me.colRUNNING_BEGIN.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.colRUNNING_BEGIN.AppearanceHeader.Options.UseFont = True
        Me.colRUNNING_BEGIN.AppearanceHeader.Options.UseTextOptions = True
        Me.colRUNNING_BEGIN.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRUNNING_BEGIN.Caption = "Begin No."
        Me.colRUNNING_BEGIN.FieldName = "RUNNING_BEGIN"
        Me.colRUNNING_BEGIN.Name = "colRUNNING_BEGIN"
        Me.colRUNNING_BEGIN.OptionsColumn.AllowEdit = False
        Me.colRUNNING_BEGIN.Visible = True
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExecute.Appearance.Options.UseFont = True
        Me.btnExecute.Location = New System.Drawing.Point(633, 103)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(93, 47)
        Me.btnExecute.TabIndex = 6
        Me.btnExecute.Text = "Execute"
        '
        'tbxCustCodeTo
        '
        Me.tbxCustCodeTo.EditValue = "YET"
        Me.tbxCustCodeTo.Location = New System.Drawing.Point(130, 33)
        Me.tbxCustCodeTo.Name = "tbxCustCodeTo"
        Me.tbxCustCodeTo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxCustCodeTo.Properties.Appearance.Options.UseFont = True
        Me.tbxCustCodeTo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbxCustCodeTo.Size = New System.Drawing.Size(61, 22)
        Me.tbxCustCodeTo.TabIndex = 5
        '
        'tbxCustCodeFrom
        '
        Me.tbxCustCodeFrom.EditValue = "ACM"
        Me.tbxCustCodeFrom.Location = New System.Drawing.Point(130, 5)
        Me.tbxCustCodeFrom.Name = "tbxCustCodeFrom"
        Me.tbxCustCodeFrom.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxCustCodeFrom.Properties.Appearance.Options.UseFont = True
        Me.tbxCustCodeFrom.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbxCustCodeFrom.Size = New System.Drawing.Size(61, 22)
        Me.tbxCustCodeFrom.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(24, 37)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "End Cust Code :"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(12, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(113, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Begin Cust Code :"
        '
        'GL02E
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 514)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL02E"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GL02E  Automatic Debit/Credit Note Journal"
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.tbxCustNameTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxCustNameFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxStartNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinDigit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxPattern.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.journalTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BandedGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxCustCodeTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxCustCodeFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnExecute As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tbxCustCodeTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxCustCodeFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents journalTable As System.Data.DataTable
    Friend WithEvents tbxStartNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinDigit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents tbxPattern As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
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
    Friend WithEvents BandedGridView1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colACC_YEAR As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colACC_MONTH As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colCUST_CODE As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTRANS_NO As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colTOTAL_WT As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTOTAL_AMT As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colTOTAL_VAT As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colRUNNING_PATTERN As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colRUNNING_DIGIT As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colRUNNING_BEGIN As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents tbxCustNameTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxCustNameFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
End Class
