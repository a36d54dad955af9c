<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL08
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
		Me.GridControl1 = New DevExpress.XtraGrid.GridControl
		Me.DataSet1 = New System.Data.DataSet
		Me.DataTable1 = New System.Data.DataTable
		Me.DataColumn1 = New System.Data.DataColumn
		Me.DataColumn2 = New System.Data.DataColumn
		Me.DataColumn3 = New System.Data.DataColumn
		Me.DataColumn4 = New System.Data.DataColumn
		Me.DataColumn5 = New System.Data.DataColumn
		Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
		Me.colACC_NO = New DevExpress.XtraGrid.Columns.GridColumn
		Me.ResACC_NO = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
		Me.colACC_NAME = New DevExpress.XtraGrid.Columns.GridColumn
		Me.colVCODE = New DevExpress.XtraGrid.Columns.GridColumn
		Me.ResVCODE = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
		Me.colVNAME = New DevExpress.XtraGrid.Columns.GridColumn
		Me.sqlconn = New System.Data.SqlClient.SqlConnection
		Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
		Me.BtnClear = New DevExpress.XtraEditors.SimpleButton
		Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
		Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
		Me.TbxYEAR = New DevExpress.XtraEditors.TextEdit
		Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
		CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PnlTitle.SuspendLayout()
		CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ResACC_NO, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ResVCODE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelControl1.SuspendLayout()
		CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelControl2.SuspendLayout()
		CType(Me.TbxYEAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'AcMonthYear1
		'
		Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
		Me.AcMonthYear1.Location = New System.Drawing.Point(855, 12)
		Me.AcMonthYear1.Name = "AcMonthYear1"
		Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
		Me.AcMonthYear1.TabIndex = 3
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
		Me.LblTitle.Location = New System.Drawing.Point(15, 5)
		Me.LblTitle.Name = "LblTitle"
		Me.LblTitle.Size = New System.Drawing.Size(818, 37)
		Me.LblTitle.TabIndex = 0
		Me.LblTitle.Text = "GL08 PURCHASE JOURNAL MAPPING"
		'
		'GridControl1
		'
		Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GridControl1.DataMember = "Table1"
		Me.GridControl1.DataSource = Me.DataSet1
		Me.GridControl1.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.Edit.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.EndEdit.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.First.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.Last.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.Next.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.NextPage.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.Prev.Visible = False
		Me.GridControl1.EmbeddedNavigator.Buttons.PrevPage.Visible = False
		Me.GridControl1.EmbeddedNavigator.Name = ""
		Me.GridControl1.Location = New System.Drawing.Point(12, 115)
		Me.GridControl1.LookAndFeel.SkinName = "Money Twins 2"
		Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
		Me.GridControl1.MainView = Me.GridView1
		Me.GridControl1.Name = "GridControl1"
		Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ResVCODE, Me.ResACC_NO})
		Me.GridControl1.Size = New System.Drawing.Size(992, 529)
		Me.GridControl1.TabIndex = 1
		Me.GridControl1.UseEmbeddedNavigator = True
		Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
		'
		'DataSet1
		'
		Me.DataSet1.DataSetName = "NewDataSet"
		Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
		'
		'DataTable1
		'
		Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
		Me.DataTable1.TableName = "Table1"
		'
		'DataColumn1
		'
		Me.DataColumn1.ColumnName = "YEAR"
		'
		'DataColumn2
		'
		Me.DataColumn2.ColumnName = "ACC_NO"
		'
		'DataColumn3
		'
		Me.DataColumn3.ColumnName = "VCODE"
		'
		'DataColumn4
		'
		Me.DataColumn4.ColumnName = "VNAME"
		'
		'DataColumn5
		'
		Me.DataColumn5.ColumnName = "ACC_NAME"
		'
		'GridView1
		'
		Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
		Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
		Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
		Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
		Me.GridView1.Appearance.Row.Options.UseFont = True
		Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colACC_NO, Me.colACC_NAME, Me.colVCODE, Me.colVNAME})
		Me.GridView1.GridControl = Me.GridControl1
		Me.GridView1.Name = "GridView1"
		Me.GridView1.OptionsCustomization.AllowColumnMoving = False
		Me.GridView1.OptionsCustomization.AllowFilter = False
		Me.GridView1.OptionsCustomization.AllowGroup = False
		Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
		Me.GridView1.OptionsView.ShowDetailButtons = False
		Me.GridView1.OptionsView.ShowGroupPanel = False
		Me.GridView1.OptionsView.ShowIndicator = False
		Me.GridView1.OptionsView.ShowPreviewLines = False
		'
		'colACC_NO
		'
		Me.colACC_NO.Caption = "รหัสบัญชี"
		Me.colACC_NO.ColumnEdit = Me.ResACC_NO
		Me.colACC_NO.FieldName = "ACC_NO"
		Me.colACC_NO.Name = "colACC_NO"
		Me.colACC_NO.Visible = True
		Me.colACC_NO.VisibleIndex = 0
		Me.colACC_NO.Width = 125
		'
		'ResACC_NO
		'
		Me.ResACC_NO.AutoHeight = False
		Me.ResACC_NO.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.ResACC_NO.Name = "ResACC_NO"
		Me.ResACC_NO.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
		'
		'colACC_NAME
		'
		Me.colACC_NAME.Caption = "ชื่อบัญชี"
		Me.colACC_NAME.FieldName = "ACC_NAME"
		Me.colACC_NAME.Name = "colACC_NAME"
		Me.colACC_NAME.OptionsColumn.AllowEdit = False
		Me.colACC_NAME.OptionsColumn.AllowFocus = False
		Me.colACC_NAME.Visible = True
		Me.colACC_NAME.VisibleIndex = 1
		Me.colACC_NAME.Width = 349
		'
		'colVCODE
		'
		Me.colVCODE.Caption = "รหัสผู้ขาย"
		Me.colVCODE.ColumnEdit = Me.ResVCODE
		Me.colVCODE.FieldName = "VCODE"
		Me.colVCODE.Name = "colVCODE"
		Me.colVCODE.Visible = True
		Me.colVCODE.VisibleIndex = 2
		Me.colVCODE.Width = 97
		'
		'ResVCODE
		'
		Me.ResVCODE.AutoHeight = False
		Me.ResVCODE.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.ResVCODE.Name = "ResVCODE"
		Me.ResVCODE.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
		'
		'colVNAME
		'
		Me.colVNAME.Caption = "ชื่อผู้ขาย"
		Me.colVNAME.FieldName = "VNAME"
		Me.colVNAME.Name = "colVNAME"
		Me.colVNAME.OptionsColumn.AllowEdit = False
		Me.colVNAME.OptionsColumn.AllowFocus = False
		Me.colVNAME.Visible = True
		Me.colVNAME.VisibleIndex = 3
		Me.colVNAME.Width = 417
		'
		'sqlconn
		'
		Me.sqlconn.FireInfoMessageEventOnUserErrors = False
		'
		'PanelControl1
		'
		Me.PanelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PanelControl1.Controls.Add(Me.BtnClear)
		Me.PanelControl1.Controls.Add(Me.BtnSave)
		Me.PanelControl1.Location = New System.Drawing.Point(787, 650)
		Me.PanelControl1.Name = "PanelControl1"
		Me.PanelControl1.Size = New System.Drawing.Size(217, 46)
		Me.PanelControl1.TabIndex = 2
		Me.PanelControl1.Text = "PanelControl1"
		'
		'BtnClear
		'
		Me.BtnClear.Location = New System.Drawing.Point(112, 5)
		Me.BtnClear.LookAndFeel.SkinName = "Money Twins 2"
		Me.BtnClear.LookAndFeel.UseDefaultLookAndFeel = False
		Me.BtnClear.Name = "BtnClear"
		Me.BtnClear.Size = New System.Drawing.Size(100, 36)
		Me.BtnClear.TabIndex = 1
		Me.BtnClear.Text = "RELOAD"
		'
		'BtnSave
		'
		Me.BtnSave.Location = New System.Drawing.Point(6, 5)
		Me.BtnSave.LookAndFeel.SkinName = "Money Twins 2"
		Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
		Me.BtnSave.Name = "BtnSave"
		Me.BtnSave.Size = New System.Drawing.Size(100, 36)
		Me.BtnSave.TabIndex = 0
		Me.BtnSave.Text = "SAVE"
		'
		'PanelControl2
		'
		Me.PanelControl2.Controls.Add(Me.TbxYEAR)
		Me.PanelControl2.Controls.Add(Me.LabelControl1)
		Me.PanelControl2.Location = New System.Drawing.Point(12, 65)
		Me.PanelControl2.Name = "PanelControl2"
		Me.PanelControl2.Size = New System.Drawing.Size(244, 44)
		Me.PanelControl2.TabIndex = 0
		Me.PanelControl2.Text = "PanelControl2"
		'
		'TbxYEAR
		'
		Me.TbxYEAR.EnterMoveNextControl = True
		Me.TbxYEAR.Location = New System.Drawing.Point(91, 10)
		Me.TbxYEAR.Name = "TbxYEAR"
		Me.TbxYEAR.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TbxYEAR.Properties.Appearance.Options.UseFont = True
		Me.TbxYEAR.Properties.LookAndFeel.SkinName = "Money Twins 2"
		Me.TbxYEAR.Properties.LookAndFeel.UseDefaultLookAndFeel = False
		Me.TbxYEAR.Properties.Mask.EditMask = "\d{4}"
		Me.TbxYEAR.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
		Me.TbxYEAR.Size = New System.Drawing.Size(58, 22)
		Me.TbxYEAR.TabIndex = 0
		'
		'LabelControl1
		'
		Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
		Me.LabelControl1.Appearance.Options.UseFont = True
		Me.LabelControl1.Location = New System.Drawing.Point(76, 14)
		Me.LabelControl1.Name = "LabelControl1"
		Me.LabelControl1.Size = New System.Drawing.Size(9, 16)
		Me.LabelControl1.TabIndex = 2
		Me.LabelControl1.Text = "ปี"
		'
		'GL08
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1016, 708)
		Me.Controls.Add(Me.PanelControl2)
		Me.Controls.Add(Me.PanelControl1)
		Me.Controls.Add(Me.GridControl1)
		Me.Controls.Add(Me.AcMonthYear1)
		Me.Controls.Add(Me.PnlTitle)
		Me.Name = "GL08"
		Me.Text = "GL08"
		CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PnlTitle.ResumeLayout(False)
		CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ResACC_NO, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ResVCODE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PanelControl1.ResumeLayout(False)
		CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PanelControl2.ResumeLayout(False)
		Me.PanelControl2.PerformLayout()
		CType(Me.TbxYEAR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
	Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
	Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
	Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
	Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
	Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
	Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
	Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents DataSet1 As System.Data.DataSet
	Friend WithEvents DataTable1 As System.Data.DataTable
	Friend WithEvents DataColumn1 As System.Data.DataColumn
	Friend WithEvents DataColumn2 As System.Data.DataColumn
	Friend WithEvents DataColumn3 As System.Data.DataColumn
	Friend WithEvents DataColumn4 As System.Data.DataColumn
	Friend WithEvents colACC_NO As DevExpress.XtraGrid.Columns.GridColumn
	Friend WithEvents colVCODE As DevExpress.XtraGrid.Columns.GridColumn
	Friend WithEvents colVNAME As DevExpress.XtraGrid.Columns.GridColumn
	Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
	Friend WithEvents TbxYEAR As DevExpress.XtraEditors.TextEdit
	Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
	Friend WithEvents DataColumn5 As System.Data.DataColumn
	Friend WithEvents colACC_NAME As DevExpress.XtraGrid.Columns.GridColumn
	Friend WithEvents ResACC_NO As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
	Friend WithEvents ResVCODE As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
End Class
