<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL07C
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.PnlHeader = New DevExpress.XtraEditors.PanelControl
        Me.TbxCH_ACNO = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TbxCH_AC00 = New DevExpress.XtraEditors.TextEdit
        Me.TbxCH_SM = New DevExpress.XtraEditors.TextEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.TbxCH_LV = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.TbxCH_BL = New DevExpress.XtraEditors.TextEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TbxCH_TY = New DevExpress.XtraEditors.TextEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TbxCH_NA2 = New DevExpress.XtraEditors.TextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TbxCH_NA1 = New DevExpress.XtraEditors.TextEdit
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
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
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colACC_NO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colACC_NAME_THA = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        CType(Me.TbxCH_ACNO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCH_AC00.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCH_SM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCH_LV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCH_BL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCH_TY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCH_NA2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxCH_NA1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlTitle
        '
        Me.PnlTitle.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.PnlTitle.Size = New System.Drawing.Size(837, 47)
        Me.PnlTitle.TabIndex = 1
        Me.PnlTitle.Text = "PanelControl1"
        '
        'LblTitle
        '
        Me.LblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.LblTitle.Appearance.Font = New System.Drawing.Font("FreesiaUPC", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblTitle.Appearance.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Appearance.Options.UseFont = True
        Me.LblTitle.Appearance.Options.UseForeColor = True
        Me.LblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LblTitle.Location = New System.Drawing.Point(15, 5)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(662, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GL07C แก้ไข ยอดยกมาต้นปีเข้าผังบัญชี"
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(855, 12)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.BtnClear)
        Me.PanelControl1.Controls.Add(Me.BtnSave)
        Me.PanelControl1.Location = New System.Drawing.Point(787, 636)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(217, 46)
        Me.PanelControl1.TabIndex = 29
        Me.PanelControl1.Text = "PanelControl1"
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(111, 5)
        Me.BtnClear.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(100, 36)
        Me.BtnClear.TabIndex = 2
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
        'PnlHeader
        '
        Me.PnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlHeader.Controls.Add(Me.TbxCH_ACNO)
        Me.PnlHeader.Controls.Add(Me.Label1)
        Me.PnlHeader.Controls.Add(Me.Label7)
        Me.PnlHeader.Controls.Add(Me.Label16)
        Me.PnlHeader.Controls.Add(Me.Label12)
        Me.PnlHeader.Controls.Add(Me.TbxCH_AC00)
        Me.PnlHeader.Controls.Add(Me.TbxCH_SM)
        Me.PnlHeader.Controls.Add(Me.Label10)
        Me.PnlHeader.Controls.Add(Me.TbxCH_LV)
        Me.PnlHeader.Controls.Add(Me.Label4)
        Me.PnlHeader.Controls.Add(Me.TbxCH_BL)
        Me.PnlHeader.Controls.Add(Me.Label14)
        Me.PnlHeader.Controls.Add(Me.Label8)
        Me.PnlHeader.Controls.Add(Me.TbxCH_TY)
        Me.PnlHeader.Controls.Add(Me.Label9)
        Me.PnlHeader.Controls.Add(Me.Label5)
        Me.PnlHeader.Controls.Add(Me.Label3)
        Me.PnlHeader.Controls.Add(Me.TbxCH_NA2)
        Me.PnlHeader.Controls.Add(Me.Label6)
        Me.PnlHeader.Controls.Add(Me.Label2)
        Me.PnlHeader.Controls.Add(Me.TbxCH_NA1)
        Me.PnlHeader.Location = New System.Drawing.Point(12, 284)
        Me.PnlHeader.LookAndFeel.SkinName = "Money Twins 2"
        Me.PnlHeader.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(992, 224)
        Me.PnlHeader.TabIndex = 30
        Me.PnlHeader.Text = "PanelControl1"
        '
        'TbxCH_ACNO
        '
        Me.TbxCH_ACNO.EnterMoveNextControl = True
        Me.TbxCH_ACNO.Location = New System.Drawing.Point(163, 5)
        Me.TbxCH_ACNO.Name = "TbxCH_ACNO"
        Me.TbxCH_ACNO.Properties.Appearance.BackColor = System.Drawing.Color.Azure
        Me.TbxCH_ACNO.Properties.Appearance.Options.UseBackColor = True
        Me.TbxCH_ACNO.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_ACNO.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_ACNO.Properties.Mask.EditMask = "[1-7][0-9]{5}"
        Me.TbxCH_ACNO.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxCH_ACNO.Properties.Mask.ShowPlaceHolders = False
        Me.TbxCH_ACNO.Size = New System.Drawing.Size(124, 20)
        Me.TbxCH_ACNO.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(293, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(314, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "(100000-799999)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(55, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "ACCOUNT NO"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(15, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 17)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "ยอดยกมาต้นปี"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(5, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 18)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "ACCOUNT SUMMARY (Y/N)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxCH_AC00
        '
        Me.TbxCH_AC00.EnterMoveNextControl = True
        Me.TbxCH_AC00.Location = New System.Drawing.Point(163, 191)
        Me.TbxCH_AC00.Name = "TbxCH_AC00"
        Me.TbxCH_AC00.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_AC00.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_AC00.Properties.Mask.EditMask = "-?[0-9]+(\.[0-9]+)?"
        Me.TbxCH_AC00.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxCH_AC00.Size = New System.Drawing.Size(124, 20)
        Me.TbxCH_AC00.TabIndex = 23
        '
        'TbxCH_SM
        '
        Me.TbxCH_SM.Enabled = False
        Me.TbxCH_SM.EnterMoveNextControl = True
        Me.TbxCH_SM.Location = New System.Drawing.Point(163, 165)
        Me.TbxCH_SM.Name = "TbxCH_SM"
        Me.TbxCH_SM.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_SM.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_SM.Properties.Mask.EditMask = "Y|N"
        Me.TbxCH_SM.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxCH_SM.Size = New System.Drawing.Size(41, 20)
        Me.TbxCH_SM.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(15, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 17)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "ACCOUNT LEVEL"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxCH_LV
        '
        Me.TbxCH_LV.Enabled = False
        Me.TbxCH_LV.EnterMoveNextControl = True
        Me.TbxCH_LV.Location = New System.Drawing.Point(163, 138)
        Me.TbxCH_LV.Name = "TbxCH_LV"
        Me.TbxCH_LV.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_LV.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_LV.Properties.Mask.EditMask = "[1-5]"
        Me.TbxCH_LV.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxCH_LV.Size = New System.Drawing.Size(41, 20)
        Me.TbxCH_LV.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "ACCOUNT BALANCE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxCH_BL
        '
        Me.TbxCH_BL.Enabled = False
        Me.TbxCH_BL.EnterMoveNextControl = True
        Me.TbxCH_BL.Location = New System.Drawing.Point(163, 111)
        Me.TbxCH_BL.Name = "TbxCH_BL"
        Me.TbxCH_BL.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_BL.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_BL.Properties.Mask.EditMask = "1|2"
        Me.TbxCH_BL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxCH_BL.Size = New System.Drawing.Size(41, 20)
        Me.TbxCH_BL.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(293, 194)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(314, 17)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "(ถ้าอยู่ข้าง CR ให้กรอกติดลบ)"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 17)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "ACCOUNT TYPE"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxCH_TY
        '
        Me.TbxCH_TY.Enabled = False
        Me.TbxCH_TY.EnterMoveNextControl = True
        Me.TbxCH_TY.Location = New System.Drawing.Point(163, 84)
        Me.TbxCH_TY.Name = "TbxCH_TY"
        Me.TbxCH_TY.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_TY.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_TY.Properties.Mask.EditMask = "0|1|2|3"
        Me.TbxCH_TY.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxCH_TY.Size = New System.Drawing.Size(41, 20)
        Me.TbxCH_TY.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(210, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(314, 17)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "(1-5)"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "ACCOUNT NAME (ENGLISH)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(210, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(314, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "(1-DEBIT   2-CREDIT)"
        '
        'TbxCH_NA2
        '
        Me.TbxCH_NA2.Enabled = False
        Me.TbxCH_NA2.EnterMoveNextControl = True
        Me.TbxCH_NA2.Location = New System.Drawing.Point(163, 57)
        Me.TbxCH_NA2.Name = "TbxCH_NA2"
        Me.TbxCH_NA2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_NA2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_NA2.Size = New System.Drawing.Size(675, 20)
        Me.TbxCH_NA2.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(210, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(314, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "(0-NORMAL  1-MAIN    2-HEAD  3-TOTAL)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ACCOUNT NAME (THAI)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxCH_NA1
        '
        Me.TbxCH_NA1.Enabled = False
        Me.TbxCH_NA1.EnterMoveNextControl = True
        Me.TbxCH_NA1.Location = New System.Drawing.Point(163, 31)
        Me.TbxCH_NA1.Name = "TbxCH_NA1"
        Me.TbxCH_NA1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxCH_NA1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxCH_NA1.Size = New System.Drawing.Size(675, 20)
        Me.TbxCH_NA1.TabIndex = 1
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "GL_CHART"
        Me.GridControl1.DataSource = Me.DataSet1
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(12, 70)
        Me.GridControl1.LookAndFeel.SkinName = "Money Twins 2"
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(992, 213)
        Me.GridControl1.TabIndex = 25
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8})
        Me.DataTable1.TableName = "GL_CHART"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ACC_NO"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ACC_NAME_THA"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "ACC_NAME_ENG"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "ACC_LEVEL"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "ACC_BALANCE"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "ACC_TYPE"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ACC_SUMMARY"
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = ""
        Me.DataColumn8.ColumnName = "AC00"
        '
        'GridView1
        '
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colACC_NO, Me.colACC_NAME_THA})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewLines = False
        '
        'colACC_NO
        '
        Me.colACC_NO.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.colACC_NO.AppearanceHeader.Options.UseFont = True
        Me.colACC_NO.AppearanceHeader.Options.UseTextOptions = True
        Me.colACC_NO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colACC_NO.Caption = "ACCOUNT NO"
        Me.colACC_NO.FieldName = "ACC_NO"
        Me.colACC_NO.Name = "colACC_NO"
        Me.colACC_NO.OptionsColumn.FixedWidth = True
        Me.colACC_NO.Visible = True
        Me.colACC_NO.VisibleIndex = 0
        Me.colACC_NO.Width = 100
        '
        'colACC_NAME_THA
        '
        Me.colACC_NAME_THA.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.colACC_NAME_THA.AppearanceHeader.Options.UseFont = True
        Me.colACC_NAME_THA.AppearanceHeader.Options.UseTextOptions = True
        Me.colACC_NAME_THA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colACC_NAME_THA.Caption = "ACCOUNT NAME"
        Me.colACC_NAME_THA.FieldName = "ACC_NAME_THA"
        Me.colACC_NAME_THA.Name = "colACC_NAME_THA"
        Me.colACC_NAME_THA.Visible = True
        Me.colACC_NAME_THA.VisibleIndex = 1
        Me.colACC_NAME_THA.Width = 870
        '
        'GL07C
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 694)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL07C"
        Me.Text = "GL07C"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        CType(Me.TbxCH_ACNO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCH_AC00.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCH_SM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCH_LV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCH_BL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCH_TY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCH_NA2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxCH_NA1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TbxCH_ACNO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TbxCH_AC00 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxCH_SM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TbxCH_LV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TbxCH_BL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TbxCH_TY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TbxCH_NA2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbxCH_NA1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colACC_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colACC_NAME_THA As DevExpress.XtraGrid.Columns.GridColumn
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
End Class
