Partial Class GL02A
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GL02A))
        Me.PnlTitle = New DevExpress.XtraEditors.PanelControl
        Me.LblTitle = New DevExpress.XtraEditors.LabelControl
        Me.PnlHeader = New DevExpress.XtraEditors.PanelControl
        Me.TbxTRANS_NO_LAST = New DevExpress.XtraEditors.PopupContainerEdit
        Me.PopSearchLast = New DevExpress.XtraEditors.PopupContainerControl
        Me.BtnSearchLast = New DevExpress.XtraEditors.SimpleButton
        Me.GridSearch = New DevExpress.XtraGrid.GridControl
        Me.GridViewSearch = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label32 = New System.Windows.Forms.Label
        Me.TbxDay = New DevExpress.XtraEditors.TextEdit
        Me.Label33 = New System.Windows.Forms.Label
        Me.TbxPriorText = New DevExpress.XtraEditors.TextEdit
        Me.Label1_Last = New System.Windows.Forms.Label
        Me.TbxREF2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDESC3 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDESC2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDESC1 = New DevExpress.XtraEditors.TextEdit
        Me.TbxTOTAL_CREDIT = New DevExpress.XtraEditors.TextEdit
        Me.TbxTOTAL_DEBIT = New DevExpress.XtraEditors.TextEdit
        Me.TbxREF1 = New DevExpress.XtraEditors.TextEdit
        Me.TbxBOOK = New DevExpress.XtraEditors.TextEdit
        Me.TbxBOOK_DATE = New DevExpress.XtraEditors.TextEdit
        Me.TbxTRANS_NO = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.BtnDel = New DevExpress.XtraEditors.SimpleButton
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.LueACNo15 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo10 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo5 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo14 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo9 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo4 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo13 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo8 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo3 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo12 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo7 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo2 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo11 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo6 = New IXVOLIN.TextBoxWithSearch
        Me.LueACNo1 = New IXVOLIN.TextBoxWithSearch
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TbxAccName15 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName14 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount15 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec15 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount14 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight15 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec14 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR15 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight14 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR14 = New DevExpress.XtraEditors.TextEdit
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TbxSec1 = New DevExpress.XtraEditors.TextEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TbxDRCR1 = New DevExpress.XtraEditors.TextEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TbxSec2 = New DevExpress.XtraEditors.TextEdit
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TbxWeight1 = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TbxSec3 = New DevExpress.XtraEditors.TextEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.TbxDRCR2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec4 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount1 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec5 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName13 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName12 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName11 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName10 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount13 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount12 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount11 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount10 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR3 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName9 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec6 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount9 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName8 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec7 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount8 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR4 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName7 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec8 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount7 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName1 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName6 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec9 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount6 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec13 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec12 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR5 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec11 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight13 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName5 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight12 = New DevExpress.XtraEditors.TextEdit
        Me.TbxSec10 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight11 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight3 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight10 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR6 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount5 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight9 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR7 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName4 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight4 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight8 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR8 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount4 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName2 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight7 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR9 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR13 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAccName3 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR12 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight5 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR11 = New DevExpress.XtraEditors.TextEdit
        Me.TbxWeight6 = New DevExpress.XtraEditors.TextEdit
        Me.TbxDRCR10 = New DevExpress.XtraEditors.TextEdit
        Me.TbxAmount3 = New DevExpress.XtraEditors.TextEdit
        Me.Label26 = New System.Windows.Forms.Label
        Me.TbxTotalWeight = New DevExpress.XtraEditors.TextEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        CType(Me.TbxTRANS_NO_LAST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopSearchLast, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopSearchLast.SuspendLayout()
        CType(Me.GridSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxPriorText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxREF2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDESC3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDESC2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDESC1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxTOTAL_CREDIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxTOTAL_DEBIT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxREF1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBOOK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxBOOK_DATE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxTRANS_NO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.TbxAccName15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxSec10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAccName3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxWeight6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDRCR10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxAmount3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxTotalWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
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
        Me.PnlTitle.TabIndex = 0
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
        Me.LblTitle.Size = New System.Drawing.Size(795, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GL02A เพิ่มเติม ข้อมูลรายวัน"
        '
        'PnlHeader
        '
        Me.PnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlHeader.Controls.Add(Me.TbxTRANS_NO_LAST)
        Me.PnlHeader.Controls.Add(Me.Label1_Last)
        Me.PnlHeader.Controls.Add(Me.TbxREF2)
        Me.PnlHeader.Controls.Add(Me.TbxDESC3)
        Me.PnlHeader.Controls.Add(Me.TbxDESC2)
        Me.PnlHeader.Controls.Add(Me.TbxDESC1)
        Me.PnlHeader.Controls.Add(Me.TbxTOTAL_CREDIT)
        Me.PnlHeader.Controls.Add(Me.TbxTOTAL_DEBIT)
        Me.PnlHeader.Controls.Add(Me.TbxREF1)
        Me.PnlHeader.Controls.Add(Me.TbxBOOK)
        Me.PnlHeader.Controls.Add(Me.TbxBOOK_DATE)
        Me.PnlHeader.Controls.Add(Me.TbxTRANS_NO)
        Me.PnlHeader.Controls.Add(Me.Label5)
        Me.PnlHeader.Controls.Add(Me.Label3)
        Me.PnlHeader.Controls.Add(Me.Label4)
        Me.PnlHeader.Controls.Add(Me.Label1)
        Me.PnlHeader.Controls.Add(Me.Label6)
        Me.PnlHeader.Controls.Add(Me.Label8)
        Me.PnlHeader.Controls.Add(Me.Label7)
        Me.PnlHeader.Controls.Add(Me.Label2)
        Me.PnlHeader.Location = New System.Drawing.Point(12, 65)
        Me.PnlHeader.LookAndFeel.SkinName = "Money Twins 2"
        Me.PnlHeader.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(992, 193)
        Me.PnlHeader.TabIndex = 1
        Me.PnlHeader.Text = "PanelControl1"
        '
        'TbxTRANS_NO_LAST
        '
        Me.TbxTRANS_NO_LAST.Location = New System.Drawing.Point(151, 10)
        Me.TbxTRANS_NO_LAST.Name = "TbxTRANS_NO_LAST"
        Me.TbxTRANS_NO_LAST.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TbxTRANS_NO_LAST.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxTRANS_NO_LAST.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxTRANS_NO_LAST.Properties.PopupControl = Me.PopSearchLast
        Me.TbxTRANS_NO_LAST.Size = New System.Drawing.Size(146, 20)
        Me.TbxTRANS_NO_LAST.TabIndex = 10
        Me.TbxTRANS_NO_LAST.TabStop = False
        '
        'PopSearchLast
        '
        Me.PopSearchLast.Controls.Add(Me.BtnSearchLast)
        Me.PopSearchLast.Controls.Add(Me.GridSearch)
        Me.PopSearchLast.Controls.Add(Me.Label32)
        Me.PopSearchLast.Controls.Add(Me.TbxDay)
        Me.PopSearchLast.Controls.Add(Me.Label33)
        Me.PopSearchLast.Controls.Add(Me.TbxPriorText)
        Me.PopSearchLast.Location = New System.Drawing.Point(12, 650)
        Me.PopSearchLast.Name = "PopSearchLast"
        Me.PopSearchLast.Size = New System.Drawing.Size(305, 229)
        Me.PopSearchLast.TabIndex = 10
        Me.PopSearchLast.Text = "PopupContainerControl1"
        '
        'BtnSearchLast
        '
        Me.BtnSearchLast.Image = CType(resources.GetObject("BtnSearchLast.Image"), System.Drawing.Image)
        Me.BtnSearchLast.Location = New System.Drawing.Point(261, 2)
        Me.BtnSearchLast.Name = "BtnSearchLast"
        Me.BtnSearchLast.Size = New System.Drawing.Size(35, 22)
        Me.BtnSearchLast.TabIndex = 8
        '
        'GridSearch
        '
        Me.GridSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'GridSearch.EmbeddedNavigator
        '
        Me.GridSearch.EmbeddedNavigator.Name = ""
        Me.GridSearch.Location = New System.Drawing.Point(4, 27)
        Me.GridSearch.MainView = Me.GridViewSearch
        Me.GridSearch.Name = "GridSearch"
        Me.GridSearch.Size = New System.Drawing.Size(298, 199)
        Me.GridSearch.TabIndex = 7
        Me.GridSearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSearch})
        '
        'GridViewSearch
        '
        Me.GridViewSearch.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.GridViewSearch.GridControl = Me.GridSearch
        Me.GridViewSearch.Name = "GridViewSearch"
        Me.GridViewSearch.OptionsBehavior.Editable = False
        Me.GridViewSearch.OptionsView.ShowDetailButtons = False
        Me.GridViewSearch.OptionsView.ShowGroupPanel = False
        Me.GridViewSearch.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn1.AppearanceHeader.Options.UseFont = True
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "VOLCHER #"
        Me.GridColumn1.FieldName = "TRANS_NO"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn2.AppearanceHeader.Options.UseFont = True
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "BOOK DATE"
        Me.GridColumn2.FieldName = "BOOK_DATE"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(3, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 17)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "by :  Day"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxDay
        '
        Me.TbxDay.EnterMoveNextControl = True
        Me.TbxDay.Location = New System.Drawing.Point(63, 3)
        Me.TbxDay.Name = "TbxDay"
        Me.TbxDay.Properties.Mask.EditMask = "([12]?[1-9]|[123]0|31)"
        Me.TbxDay.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDay.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDay.Size = New System.Drawing.Size(38, 20)
        Me.TbxDay.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(107, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(54, 17)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "Prior Text"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxPriorText
        '
        Me.TbxPriorText.EnterMoveNextControl = True
        Me.TbxPriorText.Location = New System.Drawing.Point(167, 3)
        Me.TbxPriorText.Name = "TbxPriorText"
        Me.TbxPriorText.Size = New System.Drawing.Size(87, 20)
        Me.TbxPriorText.TabIndex = 6
        '
        'Label1_Last
        '
        Me.Label1_Last.BackColor = System.Drawing.Color.Transparent
        Me.Label1_Last.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1_Last.Location = New System.Drawing.Point(4, 14)
        Me.Label1_Last.Name = "Label1_Last"
        Me.Label1_Last.Size = New System.Drawing.Size(141, 17)
        Me.Label1_Last.TabIndex = 0
        Me.Label1_Last.Text = "Display1"
        Me.Label1_Last.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxREF2
        '
        Me.TbxREF2.EnterMoveNextControl = True
        Me.TbxREF2.Location = New System.Drawing.Point(429, 63)
        Me.TbxREF2.Name = "TbxREF2"
        Me.TbxREF2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxREF2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxREF2.Properties.Mask.EditMask = "([012][1-9]|[123]0|31)/(0[1-9]|1[012])/[0-9]{4}"
        Me.TbxREF2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxREF2.Properties.Mask.ShowPlaceHolders = False
        Me.TbxREF2.Size = New System.Drawing.Size(128, 20)
        Me.TbxREF2.TabIndex = 4
        '
        'TbxDESC3
        '
        Me.TbxDESC3.EnterMoveNextControl = True
        Me.TbxDESC3.Location = New System.Drawing.Point(151, 141)
        Me.TbxDESC3.Name = "TbxDESC3"
        Me.TbxDESC3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDESC3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDESC3.Size = New System.Drawing.Size(687, 20)
        Me.TbxDESC3.TabIndex = 7
        '
        'TbxDESC2
        '
        Me.TbxDESC2.EnterMoveNextControl = True
        Me.TbxDESC2.Location = New System.Drawing.Point(151, 115)
        Me.TbxDESC2.Name = "TbxDESC2"
        Me.TbxDESC2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDESC2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDESC2.Size = New System.Drawing.Size(687, 20)
        Me.TbxDESC2.TabIndex = 6
        '
        'TbxDESC1
        '
        Me.TbxDESC1.EnterMoveNextControl = True
        Me.TbxDESC1.Location = New System.Drawing.Point(151, 89)
        Me.TbxDESC1.Name = "TbxDESC1"
        Me.TbxDESC1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDESC1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDESC1.Size = New System.Drawing.Size(687, 20)
        Me.TbxDESC1.TabIndex = 5
        '
        'TbxTOTAL_CREDIT
        '
        Me.TbxTOTAL_CREDIT.EditValue = ""
        Me.TbxTOTAL_CREDIT.Enabled = False
        Me.TbxTOTAL_CREDIT.Location = New System.Drawing.Point(714, 167)
        Me.TbxTOTAL_CREDIT.Name = "TbxTOTAL_CREDIT"
        Me.TbxTOTAL_CREDIT.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxTOTAL_CREDIT.Properties.Appearance.Options.UseBackColor = True
        Me.TbxTOTAL_CREDIT.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxTOTAL_CREDIT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxTOTAL_CREDIT.Properties.DisplayFormat.FormatString = "n"
        Me.TbxTOTAL_CREDIT.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxTOTAL_CREDIT.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxTOTAL_CREDIT.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxTOTAL_CREDIT.Properties.Mask.EditMask = "n"
        Me.TbxTOTAL_CREDIT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxTOTAL_CREDIT.Size = New System.Drawing.Size(124, 20)
        Me.TbxTOTAL_CREDIT.TabIndex = 9
        '
        'TbxTOTAL_DEBIT
        '
        Me.TbxTOTAL_DEBIT.EditValue = ""
        Me.TbxTOTAL_DEBIT.Enabled = False
        Me.TbxTOTAL_DEBIT.Location = New System.Drawing.Point(151, 167)
        Me.TbxTOTAL_DEBIT.Name = "TbxTOTAL_DEBIT"
        Me.TbxTOTAL_DEBIT.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxTOTAL_DEBIT.Properties.Appearance.Options.UseBackColor = True
        Me.TbxTOTAL_DEBIT.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxTOTAL_DEBIT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxTOTAL_DEBIT.Properties.DisplayFormat.FormatString = "n"
        Me.TbxTOTAL_DEBIT.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxTOTAL_DEBIT.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxTOTAL_DEBIT.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxTOTAL_DEBIT.Properties.Mask.EditMask = "n"
        Me.TbxTOTAL_DEBIT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxTOTAL_DEBIT.Size = New System.Drawing.Size(129, 20)
        Me.TbxTOTAL_DEBIT.TabIndex = 8
        '
        'TbxREF1
        '
        Me.TbxREF1.EnterMoveNextControl = True
        Me.TbxREF1.Location = New System.Drawing.Point(152, 63)
        Me.TbxREF1.Name = "TbxREF1"
        Me.TbxREF1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxREF1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxREF1.Size = New System.Drawing.Size(128, 20)
        Me.TbxREF1.TabIndex = 3
        '
        'TbxBOOK
        '
        Me.TbxBOOK.Enabled = False
        Me.TbxBOOK.Location = New System.Drawing.Point(715, 37)
        Me.TbxBOOK.Name = "TbxBOOK"
        Me.TbxBOOK.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxBOOK.Properties.Appearance.Options.UseBackColor = True
        Me.TbxBOOK.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxBOOK.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxBOOK.Size = New System.Drawing.Size(123, 20)
        Me.TbxBOOK.TabIndex = 2
        '
        'TbxBOOK_DATE
        '
        Me.TbxBOOK_DATE.EnterMoveNextControl = True
        Me.TbxBOOK_DATE.Location = New System.Drawing.Point(429, 37)
        Me.TbxBOOK_DATE.Name = "TbxBOOK_DATE"
        Me.TbxBOOK_DATE.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxBOOK_DATE.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxBOOK_DATE.Properties.Mask.EditMask = "([12]?[1-9]|[123]0|31)"
        Me.TbxBOOK_DATE.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxBOOK_DATE.Properties.Mask.ShowPlaceHolders = False
        Me.TbxBOOK_DATE.Size = New System.Drawing.Size(128, 20)
        Me.TbxBOOK_DATE.TabIndex = 1
        '
        'TbxTRANS_NO
        '
        Me.TbxTRANS_NO.EnterMoveNextControl = True
        Me.TbxTRANS_NO.Location = New System.Drawing.Point(152, 37)
        Me.TbxTRANS_NO.Name = "TbxTRANS_NO"
        Me.TbxTRANS_NO.Properties.Appearance.BackColor = System.Drawing.Color.AliceBlue
        Me.TbxTRANS_NO.Properties.Appearance.Options.UseBackColor = True
        Me.TbxTRANS_NO.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxTRANS_NO.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxTRANS_NO.Size = New System.Drawing.Size(128, 20)
        Me.TbxTRANS_NO.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(563, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "BOOK->"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(321, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(321, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Display3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Display1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(43, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "DESCRIPTION"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(607, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "TOTAL CREDIT"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(42, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "TOTAL DEBIT"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(43, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Display2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.BtnDel)
        Me.PanelControl1.Controls.Add(Me.BtnClear)
        Me.PanelControl1.Controls.Add(Me.BtnSave)
        Me.PanelControl1.Location = New System.Drawing.Point(681, 624)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(323, 46)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'BtnDel
        '
        Me.BtnDel.Location = New System.Drawing.Point(217, 5)
        Me.BtnDel.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnDel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(100, 36)
        Me.BtnDel.TabIndex = 1
        Me.BtnDel.Text = "DELETE"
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
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "ADD"
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.XtraScrollableControl1)
        Me.PanelControl2.Controls.Add(Me.Label26)
        Me.PanelControl2.Controls.Add(Me.TbxTotalWeight)
        Me.PanelControl2.Controls.Add(Me.Label11)
        Me.PanelControl2.Controls.Add(Me.Label10)
        Me.PanelControl2.Controls.Add(Me.Label13)
        Me.PanelControl2.Controls.Add(Me.Label14)
        Me.PanelControl2.Controls.Add(Me.Label15)
        Me.PanelControl2.Controls.Add(Me.Label12)
        Me.PanelControl2.Controls.Add(Me.Label9)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.LookAndFeel.SkinName = "Money Twins 2"
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(996, 324)
        Me.PanelControl2.TabIndex = 2
        Me.PanelControl2.Text = "PanelControl2"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo15)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo10)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo5)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo14)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo9)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo4)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo13)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo8)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo3)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo12)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo7)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo2)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo11)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo6)
        Me.XtraScrollableControl1.Controls.Add(Me.LueACNo1)
        Me.XtraScrollableControl1.Controls.Add(Me.Label31)
        Me.XtraScrollableControl1.Controls.Add(Me.Label30)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName15)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName14)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount15)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec15)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount14)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight15)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec14)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR15)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight14)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR14)
        Me.XtraScrollableControl1.Controls.Add(Me.Label29)
        Me.XtraScrollableControl1.Controls.Add(Me.Label28)
        Me.XtraScrollableControl1.Controls.Add(Me.Label27)
        Me.XtraScrollableControl1.Controls.Add(Me.Label25)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec1)
        Me.XtraScrollableControl1.Controls.Add(Me.Label20)
        Me.XtraScrollableControl1.Controls.Add(Me.Label24)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR1)
        Me.XtraScrollableControl1.Controls.Add(Me.Label19)
        Me.XtraScrollableControl1.Controls.Add(Me.Label23)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec2)
        Me.XtraScrollableControl1.Controls.Add(Me.Label18)
        Me.XtraScrollableControl1.Controls.Add(Me.Label22)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight1)
        Me.XtraScrollableControl1.Controls.Add(Me.Label17)
        Me.XtraScrollableControl1.Controls.Add(Me.Label21)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec3)
        Me.XtraScrollableControl1.Controls.Add(Me.Label16)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR2)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec4)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount1)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec5)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName13)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName12)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName11)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName10)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount13)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount12)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount11)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount10)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR3)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName9)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec6)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount9)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight2)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName8)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec7)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount8)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR4)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName7)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec8)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount7)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName1)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName6)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec9)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount6)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec13)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec12)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR5)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec11)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight13)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName5)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight12)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxSec10)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight11)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight3)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight10)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR6)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount5)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount2)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight9)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR7)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName4)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight4)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight8)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR8)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount4)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName2)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight7)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR9)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR13)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAccName3)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR12)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight5)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR11)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxWeight6)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxDRCR10)
        Me.XtraScrollableControl1.Controls.Add(Me.TbxAmount3)
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(9, 31)
        Me.XtraScrollableControl1.LookAndFeel.SkinName = "Money Twins 2"
        Me.XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(980, 261)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'LueACNo15
        '
        Me.LueACNo15.Location = New System.Drawing.Point(41, 367)
        Me.LueACNo15.Name = "LueACNo15"
        Me.LueACNo15.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo15.TabIndex = 84
        '
        'LueACNo10
        '
        Me.LueACNo10.Location = New System.Drawing.Point(41, 237)
        Me.LueACNo10.Name = "LueACNo10"
        Me.LueACNo10.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo10.TabIndex = 54
        '
        'LueACNo5
        '
        Me.LueACNo5.Location = New System.Drawing.Point(41, 107)
        Me.LueACNo5.Name = "LueACNo5"
        Me.LueACNo5.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo5.TabIndex = 24
        '
        'LueACNo14
        '
        Me.LueACNo14.Location = New System.Drawing.Point(41, 341)
        Me.LueACNo14.Name = "LueACNo14"
        Me.LueACNo14.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo14.TabIndex = 78
        '
        'LueACNo9
        '
        Me.LueACNo9.Location = New System.Drawing.Point(41, 211)
        Me.LueACNo9.Name = "LueACNo9"
        Me.LueACNo9.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo9.TabIndex = 48
        '
        'LueACNo4
        '
        Me.LueACNo4.Location = New System.Drawing.Point(41, 81)
        Me.LueACNo4.Name = "LueACNo4"
        Me.LueACNo4.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo4.TabIndex = 18
        '
        'LueACNo13
        '
        Me.LueACNo13.Location = New System.Drawing.Point(41, 315)
        Me.LueACNo13.Name = "LueACNo13"
        Me.LueACNo13.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo13.TabIndex = 72
        '
        'LueACNo8
        '
        Me.LueACNo8.Location = New System.Drawing.Point(41, 185)
        Me.LueACNo8.Name = "LueACNo8"
        Me.LueACNo8.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo8.TabIndex = 42
        '
        'LueACNo3
        '
        Me.LueACNo3.Location = New System.Drawing.Point(41, 55)
        Me.LueACNo3.Name = "LueACNo3"
        Me.LueACNo3.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo3.TabIndex = 12
        '
        'LueACNo12
        '
        Me.LueACNo12.Location = New System.Drawing.Point(41, 289)
        Me.LueACNo12.Name = "LueACNo12"
        Me.LueACNo12.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo12.TabIndex = 66
        '
        'LueACNo7
        '
        Me.LueACNo7.Location = New System.Drawing.Point(41, 159)
        Me.LueACNo7.Name = "LueACNo7"
        Me.LueACNo7.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo7.TabIndex = 36
        '
        'LueACNo2
        '
        Me.LueACNo2.Location = New System.Drawing.Point(41, 29)
        Me.LueACNo2.Name = "LueACNo2"
        Me.LueACNo2.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo2.TabIndex = 6
        '
        'LueACNo11
        '
        Me.LueACNo11.Location = New System.Drawing.Point(41, 263)
        Me.LueACNo11.Name = "LueACNo11"
        Me.LueACNo11.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo11.TabIndex = 60
        '
        'LueACNo6
        '
        Me.LueACNo6.Location = New System.Drawing.Point(41, 133)
        Me.LueACNo6.Name = "LueACNo6"
        Me.LueACNo6.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo6.TabIndex = 30
        '
        'LueACNo1
        '
        Me.LueACNo1.Location = New System.Drawing.Point(41, 3)
        Me.LueACNo1.Name = "LueACNo1"
        Me.LueACNo1.Size = New System.Drawing.Size(96, 20)
        Me.LueACNo1.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(0, 366)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 22)
        Me.Label31.TabIndex = 60
        Me.Label31.Text = "15"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(0, 340)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 22)
        Me.Label30.TabIndex = 60
        Me.Label30.Text = "14"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxAccName15
        '
        Me.TbxAccName15.Enabled = False
        Me.TbxAccName15.Location = New System.Drawing.Point(209, 367)
        Me.TbxAccName15.Name = "TbxAccName15"
        Me.TbxAccName15.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName15.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName15.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName15.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName15.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName15.TabIndex = 86
        '
        'TbxAccName14
        '
        Me.TbxAccName14.Enabled = False
        Me.TbxAccName14.Location = New System.Drawing.Point(209, 341)
        Me.TbxAccName14.Name = "TbxAccName14"
        Me.TbxAccName14.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName14.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName14.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName14.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName14.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName14.TabIndex = 80
        '
        'TbxAmount15
        '
        Me.TbxAmount15.EnterMoveNextControl = True
        Me.TbxAmount15.Location = New System.Drawing.Point(851, 367)
        Me.TbxAmount15.Name = "TbxAmount15"
        Me.TbxAmount15.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount15.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount15.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount15.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount15.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount15.Properties.Mask.EditMask = "N"
        Me.TbxAmount15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount15.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount15.TabIndex = 89
        '
        'TbxSec15
        '
        Me.TbxSec15.EnterMoveNextControl = True
        Me.TbxSec15.Location = New System.Drawing.Point(143, 367)
        Me.TbxSec15.Name = "TbxSec15"
        Me.TbxSec15.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec15.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec15.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec15.TabIndex = 85
        '
        'TbxAmount14
        '
        Me.TbxAmount14.EnterMoveNextControl = True
        Me.TbxAmount14.Location = New System.Drawing.Point(851, 341)
        Me.TbxAmount14.Name = "TbxAmount14"
        Me.TbxAmount14.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount14.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount14.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount14.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount14.Properties.Mask.EditMask = "N"
        Me.TbxAmount14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount14.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount14.TabIndex = 83
        '
        'TbxWeight15
        '
        Me.TbxWeight15.EnterMoveNextControl = True
        Me.TbxWeight15.Location = New System.Drawing.Point(747, 367)
        Me.TbxWeight15.Name = "TbxWeight15"
        Me.TbxWeight15.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight15.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight15.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight15.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight15.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight15.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight15.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight15.TabIndex = 88
        '
        'TbxSec14
        '
        Me.TbxSec14.EnterMoveNextControl = True
        Me.TbxSec14.Location = New System.Drawing.Point(143, 341)
        Me.TbxSec14.Name = "TbxSec14"
        Me.TbxSec14.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec14.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec14.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec14.TabIndex = 79
        '
        'TbxDRCR15
        '
        Me.TbxDRCR15.EnterMoveNextControl = True
        Me.TbxDRCR15.Location = New System.Drawing.Point(650, 367)
        Me.TbxDRCR15.Name = "TbxDRCR15"
        Me.TbxDRCR15.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR15.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR15.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR15.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR15.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR15.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR15.TabIndex = 87
        '
        'TbxWeight14
        '
        Me.TbxWeight14.EnterMoveNextControl = True
        Me.TbxWeight14.Location = New System.Drawing.Point(747, 341)
        Me.TbxWeight14.Name = "TbxWeight14"
        Me.TbxWeight14.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight14.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight14.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight14.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight14.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight14.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight14.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight14.TabIndex = 82
        '
        'TbxDRCR14
        '
        Me.TbxDRCR14.EnterMoveNextControl = True
        Me.TbxDRCR14.Location = New System.Drawing.Point(650, 341)
        Me.TbxDRCR14.Name = "TbxDRCR14"
        Me.TbxDRCR14.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR14.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR14.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR14.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR14.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR14.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR14.TabIndex = 81
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(0, 314)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 22)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "13"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(0, 288)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 22)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "12"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(0, 262)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 22)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "11"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(0, 236)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 22)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "10"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxSec1
        '
        Me.TbxSec1.EnterMoveNextControl = True
        Me.TbxSec1.Location = New System.Drawing.Point(143, 3)
        Me.TbxSec1.Name = "TbxSec1"
        Me.TbxSec1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec1.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec1.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(0, 106)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 22)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "5"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(0, 210)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 22)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "9"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxDRCR1
        '
        Me.TbxDRCR1.EnterMoveNextControl = True
        Me.TbxDRCR1.Location = New System.Drawing.Point(650, 3)
        Me.TbxDRCR1.Name = "TbxDRCR1"
        Me.TbxDRCR1.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR1.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR1.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR1.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR1.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 22)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "4"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(0, 184)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 22)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "8"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxSec2
        '
        Me.TbxSec2.EnterMoveNextControl = True
        Me.TbxSec2.Location = New System.Drawing.Point(143, 29)
        Me.TbxSec2.Name = "TbxSec2"
        Me.TbxSec2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec2.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec2.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(0, 54)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 22)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "3"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(0, 158)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 22)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "7"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxWeight1
        '
        Me.TbxWeight1.EnterMoveNextControl = True
        Me.TbxWeight1.Location = New System.Drawing.Point(747, 3)
        Me.TbxWeight1.Name = "TbxWeight1"
        Me.TbxWeight1.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight1.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight1.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight1.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight1.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(0, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 22)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "2"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(0, 132)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 22)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "6"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxSec3
        '
        Me.TbxSec3.EnterMoveNextControl = True
        Me.TbxSec3.Location = New System.Drawing.Point(143, 55)
        Me.TbxSec3.Name = "TbxSec3"
        Me.TbxSec3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec3.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec3.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(0, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 22)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "1"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbxDRCR2
        '
        Me.TbxDRCR2.EnterMoveNextControl = True
        Me.TbxDRCR2.Location = New System.Drawing.Point(650, 29)
        Me.TbxDRCR2.Name = "TbxDRCR2"
        Me.TbxDRCR2.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR2.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR2.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR2.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR2.TabIndex = 9
        '
        'TbxSec4
        '
        Me.TbxSec4.EnterMoveNextControl = True
        Me.TbxSec4.Location = New System.Drawing.Point(143, 81)
        Me.TbxSec4.Name = "TbxSec4"
        Me.TbxSec4.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec4.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec4.TabIndex = 19
        '
        'TbxAmount1
        '
        Me.TbxAmount1.EnterMoveNextControl = True
        Me.TbxAmount1.Location = New System.Drawing.Point(851, 3)
        Me.TbxAmount1.Name = "TbxAmount1"
        Me.TbxAmount1.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount1.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount1.Properties.Mask.EditMask = "N"
        Me.TbxAmount1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount1.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount1.TabIndex = 5
        '
        'TbxSec5
        '
        Me.TbxSec5.EnterMoveNextControl = True
        Me.TbxSec5.Location = New System.Drawing.Point(143, 107)
        Me.TbxSec5.Name = "TbxSec5"
        Me.TbxSec5.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec5.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec5.TabIndex = 25
        '
        'TbxAccName13
        '
        Me.TbxAccName13.Enabled = False
        Me.TbxAccName13.Location = New System.Drawing.Point(209, 315)
        Me.TbxAccName13.Name = "TbxAccName13"
        Me.TbxAccName13.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName13.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName13.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName13.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName13.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName13.TabIndex = 74
        '
        'TbxAccName12
        '
        Me.TbxAccName12.Enabled = False
        Me.TbxAccName12.Location = New System.Drawing.Point(209, 289)
        Me.TbxAccName12.Name = "TbxAccName12"
        Me.TbxAccName12.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName12.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName12.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName12.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName12.TabIndex = 68
        '
        'TbxAccName11
        '
        Me.TbxAccName11.Enabled = False
        Me.TbxAccName11.Location = New System.Drawing.Point(209, 263)
        Me.TbxAccName11.Name = "TbxAccName11"
        Me.TbxAccName11.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName11.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName11.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName11.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName11.TabIndex = 62
        '
        'TbxAccName10
        '
        Me.TbxAccName10.Enabled = False
        Me.TbxAccName10.Location = New System.Drawing.Point(209, 237)
        Me.TbxAccName10.Name = "TbxAccName10"
        Me.TbxAccName10.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName10.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName10.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName10.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName10.TabIndex = 56
        '
        'TbxAmount13
        '
        Me.TbxAmount13.EnterMoveNextControl = True
        Me.TbxAmount13.Location = New System.Drawing.Point(851, 315)
        Me.TbxAmount13.Name = "TbxAmount13"
        Me.TbxAmount13.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount13.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount13.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount13.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount13.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount13.Properties.Mask.EditMask = "N"
        Me.TbxAmount13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount13.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount13.TabIndex = 77
        '
        'TbxAmount12
        '
        Me.TbxAmount12.EnterMoveNextControl = True
        Me.TbxAmount12.Location = New System.Drawing.Point(851, 289)
        Me.TbxAmount12.Name = "TbxAmount12"
        Me.TbxAmount12.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount12.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount12.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount12.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount12.Properties.Mask.EditMask = "N"
        Me.TbxAmount12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount12.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount12.TabIndex = 71
        '
        'TbxAmount11
        '
        Me.TbxAmount11.EnterMoveNextControl = True
        Me.TbxAmount11.Location = New System.Drawing.Point(851, 263)
        Me.TbxAmount11.Name = "TbxAmount11"
        Me.TbxAmount11.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount11.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount11.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount11.Properties.Mask.EditMask = "N"
        Me.TbxAmount11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount11.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount11.TabIndex = 65
        '
        'TbxAmount10
        '
        Me.TbxAmount10.EnterMoveNextControl = True
        Me.TbxAmount10.Location = New System.Drawing.Point(851, 237)
        Me.TbxAmount10.Name = "TbxAmount10"
        Me.TbxAmount10.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount10.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount10.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount10.Properties.Mask.EditMask = "N"
        Me.TbxAmount10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount10.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount10.TabIndex = 59
        '
        'TbxDRCR3
        '
        Me.TbxDRCR3.EnterMoveNextControl = True
        Me.TbxDRCR3.Location = New System.Drawing.Point(650, 55)
        Me.TbxDRCR3.Name = "TbxDRCR3"
        Me.TbxDRCR3.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR3.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR3.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR3.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR3.TabIndex = 15
        '
        'TbxAccName9
        '
        Me.TbxAccName9.Enabled = False
        Me.TbxAccName9.Location = New System.Drawing.Point(209, 211)
        Me.TbxAccName9.Name = "TbxAccName9"
        Me.TbxAccName9.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName9.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName9.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName9.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName9.TabIndex = 50
        '
        'TbxSec6
        '
        Me.TbxSec6.EnterMoveNextControl = True
        Me.TbxSec6.Location = New System.Drawing.Point(143, 133)
        Me.TbxSec6.Name = "TbxSec6"
        Me.TbxSec6.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec6.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec6.TabIndex = 31
        '
        'TbxAmount9
        '
        Me.TbxAmount9.EnterMoveNextControl = True
        Me.TbxAmount9.Location = New System.Drawing.Point(851, 211)
        Me.TbxAmount9.Name = "TbxAmount9"
        Me.TbxAmount9.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount9.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount9.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount9.Properties.Mask.EditMask = "N"
        Me.TbxAmount9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount9.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount9.TabIndex = 53
        '
        'TbxWeight2
        '
        Me.TbxWeight2.EnterMoveNextControl = True
        Me.TbxWeight2.Location = New System.Drawing.Point(747, 29)
        Me.TbxWeight2.Name = "TbxWeight2"
        Me.TbxWeight2.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight2.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight2.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight2.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight2.TabIndex = 10
        '
        'TbxAccName8
        '
        Me.TbxAccName8.Enabled = False
        Me.TbxAccName8.Location = New System.Drawing.Point(209, 185)
        Me.TbxAccName8.Name = "TbxAccName8"
        Me.TbxAccName8.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName8.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName8.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName8.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName8.TabIndex = 44
        '
        'TbxSec7
        '
        Me.TbxSec7.EnterMoveNextControl = True
        Me.TbxSec7.Location = New System.Drawing.Point(143, 159)
        Me.TbxSec7.Name = "TbxSec7"
        Me.TbxSec7.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec7.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec7.TabIndex = 37
        '
        'TbxAmount8
        '
        Me.TbxAmount8.EnterMoveNextControl = True
        Me.TbxAmount8.Location = New System.Drawing.Point(851, 185)
        Me.TbxAmount8.Name = "TbxAmount8"
        Me.TbxAmount8.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount8.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount8.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount8.Properties.Mask.EditMask = "N"
        Me.TbxAmount8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount8.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount8.TabIndex = 47
        '
        'TbxDRCR4
        '
        Me.TbxDRCR4.EnterMoveNextControl = True
        Me.TbxDRCR4.Location = New System.Drawing.Point(650, 81)
        Me.TbxDRCR4.Name = "TbxDRCR4"
        Me.TbxDRCR4.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR4.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR4.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR4.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR4.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR4.TabIndex = 21
        '
        'TbxAccName7
        '
        Me.TbxAccName7.Enabled = False
        Me.TbxAccName7.Location = New System.Drawing.Point(209, 159)
        Me.TbxAccName7.Name = "TbxAccName7"
        Me.TbxAccName7.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName7.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName7.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName7.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName7.TabIndex = 38
        '
        'TbxSec8
        '
        Me.TbxSec8.EnterMoveNextControl = True
        Me.TbxSec8.Location = New System.Drawing.Point(143, 185)
        Me.TbxSec8.Name = "TbxSec8"
        Me.TbxSec8.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec8.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec8.TabIndex = 43
        '
        'TbxAmount7
        '
        Me.TbxAmount7.EnterMoveNextControl = True
        Me.TbxAmount7.Location = New System.Drawing.Point(851, 159)
        Me.TbxAmount7.Name = "TbxAmount7"
        Me.TbxAmount7.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount7.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount7.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount7.Properties.Mask.EditMask = "N"
        Me.TbxAmount7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount7.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount7.TabIndex = 41
        '
        'TbxAccName1
        '
        Me.TbxAccName1.Enabled = False
        Me.TbxAccName1.Location = New System.Drawing.Point(209, 3)
        Me.TbxAccName1.Name = "TbxAccName1"
        Me.TbxAccName1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName1.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName1.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName1.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName1.TabIndex = 2
        '
        'TbxAccName6
        '
        Me.TbxAccName6.Enabled = False
        Me.TbxAccName6.Location = New System.Drawing.Point(209, 133)
        Me.TbxAccName6.Name = "TbxAccName6"
        Me.TbxAccName6.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName6.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName6.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName6.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName6.TabIndex = 32
        '
        'TbxSec9
        '
        Me.TbxSec9.EnterMoveNextControl = True
        Me.TbxSec9.Location = New System.Drawing.Point(143, 211)
        Me.TbxSec9.Name = "TbxSec9"
        Me.TbxSec9.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec9.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec9.TabIndex = 49
        '
        'TbxAmount6
        '
        Me.TbxAmount6.EnterMoveNextControl = True
        Me.TbxAmount6.Location = New System.Drawing.Point(851, 133)
        Me.TbxAmount6.Name = "TbxAmount6"
        Me.TbxAmount6.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount6.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount6.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount6.Properties.Mask.EditMask = "N"
        Me.TbxAmount6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount6.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount6.TabIndex = 35
        '
        'TbxSec13
        '
        Me.TbxSec13.EnterMoveNextControl = True
        Me.TbxSec13.Location = New System.Drawing.Point(143, 315)
        Me.TbxSec13.Name = "TbxSec13"
        Me.TbxSec13.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec13.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec13.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec13.TabIndex = 73
        '
        'TbxSec12
        '
        Me.TbxSec12.EnterMoveNextControl = True
        Me.TbxSec12.Location = New System.Drawing.Point(143, 289)
        Me.TbxSec12.Name = "TbxSec12"
        Me.TbxSec12.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec12.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec12.TabIndex = 67
        '
        'TbxDRCR5
        '
        Me.TbxDRCR5.EnterMoveNextControl = True
        Me.TbxDRCR5.Location = New System.Drawing.Point(650, 107)
        Me.TbxDRCR5.Name = "TbxDRCR5"
        Me.TbxDRCR5.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR5.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR5.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR5.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR5.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR5.TabIndex = 27
        '
        'TbxSec11
        '
        Me.TbxSec11.EnterMoveNextControl = True
        Me.TbxSec11.Location = New System.Drawing.Point(143, 263)
        Me.TbxSec11.Name = "TbxSec11"
        Me.TbxSec11.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec11.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec11.TabIndex = 61
        '
        'TbxWeight13
        '
        Me.TbxWeight13.EnterMoveNextControl = True
        Me.TbxWeight13.Location = New System.Drawing.Point(747, 315)
        Me.TbxWeight13.Name = "TbxWeight13"
        Me.TbxWeight13.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight13.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight13.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight13.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight13.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight13.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight13.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight13.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight13.TabIndex = 76
        '
        'TbxAccName5
        '
        Me.TbxAccName5.Enabled = False
        Me.TbxAccName5.Location = New System.Drawing.Point(209, 107)
        Me.TbxAccName5.Name = "TbxAccName5"
        Me.TbxAccName5.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName5.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName5.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName5.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName5.TabIndex = 26
        '
        'TbxWeight12
        '
        Me.TbxWeight12.EnterMoveNextControl = True
        Me.TbxWeight12.Location = New System.Drawing.Point(747, 289)
        Me.TbxWeight12.Name = "TbxWeight12"
        Me.TbxWeight12.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight12.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight12.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight12.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight12.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight12.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight12.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight12.TabIndex = 70
        '
        'TbxSec10
        '
        Me.TbxSec10.EnterMoveNextControl = True
        Me.TbxSec10.Location = New System.Drawing.Point(143, 237)
        Me.TbxSec10.Name = "TbxSec10"
        Me.TbxSec10.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxSec10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxSec10.Size = New System.Drawing.Size(60, 20)
        Me.TbxSec10.TabIndex = 55
        '
        'TbxWeight11
        '
        Me.TbxWeight11.EnterMoveNextControl = True
        Me.TbxWeight11.Location = New System.Drawing.Point(747, 263)
        Me.TbxWeight11.Name = "TbxWeight11"
        Me.TbxWeight11.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight11.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight11.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight11.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight11.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight11.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight11.TabIndex = 64
        '
        'TbxWeight3
        '
        Me.TbxWeight3.EnterMoveNextControl = True
        Me.TbxWeight3.Location = New System.Drawing.Point(747, 55)
        Me.TbxWeight3.Name = "TbxWeight3"
        Me.TbxWeight3.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight3.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight3.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight3.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight3.TabIndex = 16
        '
        'TbxWeight10
        '
        Me.TbxWeight10.EnterMoveNextControl = True
        Me.TbxWeight10.Location = New System.Drawing.Point(747, 237)
        Me.TbxWeight10.Name = "TbxWeight10"
        Me.TbxWeight10.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight10.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight10.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight10.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight10.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight10.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight10.TabIndex = 58
        '
        'TbxDRCR6
        '
        Me.TbxDRCR6.EnterMoveNextControl = True
        Me.TbxDRCR6.Location = New System.Drawing.Point(650, 133)
        Me.TbxDRCR6.Name = "TbxDRCR6"
        Me.TbxDRCR6.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR6.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR6.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR6.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR6.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR6.TabIndex = 33
        '
        'TbxAmount5
        '
        Me.TbxAmount5.EnterMoveNextControl = True
        Me.TbxAmount5.Location = New System.Drawing.Point(851, 107)
        Me.TbxAmount5.Name = "TbxAmount5"
        Me.TbxAmount5.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount5.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount5.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount5.Properties.Mask.EditMask = "N"
        Me.TbxAmount5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount5.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount5.TabIndex = 29
        '
        'TbxAmount2
        '
        Me.TbxAmount2.EnterMoveNextControl = True
        Me.TbxAmount2.Location = New System.Drawing.Point(851, 29)
        Me.TbxAmount2.Name = "TbxAmount2"
        Me.TbxAmount2.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount2.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount2.Properties.Mask.EditMask = "N"
        Me.TbxAmount2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount2.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount2.TabIndex = 11
        '
        'TbxWeight9
        '
        Me.TbxWeight9.EnterMoveNextControl = True
        Me.TbxWeight9.Location = New System.Drawing.Point(747, 211)
        Me.TbxWeight9.Name = "TbxWeight9"
        Me.TbxWeight9.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight9.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight9.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight9.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight9.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight9.TabIndex = 52
        '
        'TbxDRCR7
        '
        Me.TbxDRCR7.EnterMoveNextControl = True
        Me.TbxDRCR7.Location = New System.Drawing.Point(650, 159)
        Me.TbxDRCR7.Name = "TbxDRCR7"
        Me.TbxDRCR7.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR7.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR7.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR7.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR7.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR7.TabIndex = 39
        '
        'TbxAccName4
        '
        Me.TbxAccName4.Enabled = False
        Me.TbxAccName4.Location = New System.Drawing.Point(209, 81)
        Me.TbxAccName4.Name = "TbxAccName4"
        Me.TbxAccName4.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName4.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName4.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName4.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName4.TabIndex = 20
        '
        'TbxWeight4
        '
        Me.TbxWeight4.EnterMoveNextControl = True
        Me.TbxWeight4.Location = New System.Drawing.Point(747, 81)
        Me.TbxWeight4.Name = "TbxWeight4"
        Me.TbxWeight4.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight4.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight4.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight4.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight4.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight4.TabIndex = 22
        '
        'TbxWeight8
        '
        Me.TbxWeight8.EnterMoveNextControl = True
        Me.TbxWeight8.Location = New System.Drawing.Point(747, 185)
        Me.TbxWeight8.Name = "TbxWeight8"
        Me.TbxWeight8.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight8.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight8.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight8.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight8.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight8.TabIndex = 46
        '
        'TbxDRCR8
        '
        Me.TbxDRCR8.EnterMoveNextControl = True
        Me.TbxDRCR8.Location = New System.Drawing.Point(650, 185)
        Me.TbxDRCR8.Name = "TbxDRCR8"
        Me.TbxDRCR8.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR8.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR8.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR8.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR8.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR8.TabIndex = 45
        '
        'TbxAmount4
        '
        Me.TbxAmount4.EnterMoveNextControl = True
        Me.TbxAmount4.Location = New System.Drawing.Point(851, 81)
        Me.TbxAmount4.Name = "TbxAmount4"
        Me.TbxAmount4.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount4.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount4.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount4.Properties.Mask.EditMask = "N"
        Me.TbxAmount4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount4.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount4.TabIndex = 23
        '
        'TbxAccName2
        '
        Me.TbxAccName2.Enabled = False
        Me.TbxAccName2.Location = New System.Drawing.Point(209, 29)
        Me.TbxAccName2.Name = "TbxAccName2"
        Me.TbxAccName2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName2.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName2.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName2.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName2.TabIndex = 8
        '
        'TbxWeight7
        '
        Me.TbxWeight7.EnterMoveNextControl = True
        Me.TbxWeight7.Location = New System.Drawing.Point(747, 159)
        Me.TbxWeight7.Name = "TbxWeight7"
        Me.TbxWeight7.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight7.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight7.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight7.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight7.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight7.TabIndex = 40
        '
        'TbxDRCR9
        '
        Me.TbxDRCR9.EnterMoveNextControl = True
        Me.TbxDRCR9.Location = New System.Drawing.Point(650, 211)
        Me.TbxDRCR9.Name = "TbxDRCR9"
        Me.TbxDRCR9.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR9.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR9.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR9.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR9.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR9.TabIndex = 51
        '
        'TbxDRCR13
        '
        Me.TbxDRCR13.EnterMoveNextControl = True
        Me.TbxDRCR13.Location = New System.Drawing.Point(650, 315)
        Me.TbxDRCR13.Name = "TbxDRCR13"
        Me.TbxDRCR13.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR13.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR13.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR13.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR13.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR13.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR13.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR13.TabIndex = 75
        '
        'TbxAccName3
        '
        Me.TbxAccName3.Enabled = False
        Me.TbxAccName3.Location = New System.Drawing.Point(209, 55)
        Me.TbxAccName3.Name = "TbxAccName3"
        Me.TbxAccName3.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TbxAccName3.Properties.Appearance.Options.UseBackColor = True
        Me.TbxAccName3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAccName3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAccName3.Size = New System.Drawing.Size(435, 20)
        Me.TbxAccName3.TabIndex = 14
        '
        'TbxDRCR12
        '
        Me.TbxDRCR12.EnterMoveNextControl = True
        Me.TbxDRCR12.Location = New System.Drawing.Point(650, 289)
        Me.TbxDRCR12.Name = "TbxDRCR12"
        Me.TbxDRCR12.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR12.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR12.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR12.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR12.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR12.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR12.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR12.TabIndex = 69
        '
        'TbxWeight5
        '
        Me.TbxWeight5.EnterMoveNextControl = True
        Me.TbxWeight5.Location = New System.Drawing.Point(747, 107)
        Me.TbxWeight5.Name = "TbxWeight5"
        Me.TbxWeight5.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight5.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight5.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight5.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight5.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight5.TabIndex = 28
        '
        'TbxDRCR11
        '
        Me.TbxDRCR11.EnterMoveNextControl = True
        Me.TbxDRCR11.Location = New System.Drawing.Point(650, 263)
        Me.TbxDRCR11.Name = "TbxDRCR11"
        Me.TbxDRCR11.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR11.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR11.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR11.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR11.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR11.TabIndex = 63
        '
        'TbxWeight6
        '
        Me.TbxWeight6.EnterMoveNextControl = True
        Me.TbxWeight6.Location = New System.Drawing.Point(747, 133)
        Me.TbxWeight6.Name = "TbxWeight6"
        Me.TbxWeight6.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxWeight6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxWeight6.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxWeight6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxWeight6.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxWeight6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxWeight6.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxWeight6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxWeight6.Size = New System.Drawing.Size(98, 20)
        Me.TbxWeight6.TabIndex = 34
        '
        'TbxDRCR10
        '
        Me.TbxDRCR10.EnterMoveNextControl = True
        Me.TbxDRCR10.Location = New System.Drawing.Point(650, 237)
        Me.TbxDRCR10.Name = "TbxDRCR10"
        Me.TbxDRCR10.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxDRCR10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TbxDRCR10.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxDRCR10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxDRCR10.Properties.Mask.EditMask = "1|2"
        Me.TbxDRCR10.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxDRCR10.Properties.Mask.ShowPlaceHolders = False
        Me.TbxDRCR10.Size = New System.Drawing.Size(91, 20)
        Me.TbxDRCR10.TabIndex = 57
        '
        'TbxAmount3
        '
        Me.TbxAmount3.EnterMoveNextControl = True
        Me.TbxAmount3.Location = New System.Drawing.Point(851, 55)
        Me.TbxAmount3.Name = "TbxAmount3"
        Me.TbxAmount3.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxAmount3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxAmount3.Properties.DisplayFormat.FormatString = "n"
        Me.TbxAmount3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxAmount3.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxAmount3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxAmount3.Properties.Mask.EditMask = "N"
        Me.TbxAmount3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxAmount3.Size = New System.Drawing.Size(103, 20)
        Me.TbxAmount3.TabIndex = 17
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(677, 295)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 22)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Total"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbxTotalWeight
        '
        Me.TbxTotalWeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TbxTotalWeight.Enabled = False
        Me.TbxTotalWeight.Location = New System.Drawing.Point(756, 298)
        Me.TbxTotalWeight.Name = "TbxTotalWeight"
        Me.TbxTotalWeight.Properties.Appearance.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TbxTotalWeight.Properties.Appearance.Options.UseBackColor = True
        Me.TbxTotalWeight.Properties.Appearance.Options.UseTextOptions = True
        Me.TbxTotalWeight.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TbxTotalWeight.Properties.DisplayFormat.FormatString = "n0"
        Me.TbxTotalWeight.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TbxTotalWeight.Properties.Mask.EditMask = "0##,###,###,###,###;"
        Me.TbxTotalWeight.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TbxTotalWeight.Size = New System.Drawing.Size(98, 20)
        Me.TbxTotalWeight.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.GhostWhite
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(151, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 22)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Section"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.GhostWhite
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(49, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 22)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "A/C No."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.GhostWhite
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(658, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 22)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "1=DR/2=CR"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.GhostWhite
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(755, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 22)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Weight"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.GhostWhite
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(859, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(103, 22)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Amount"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.GhostWhite
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(217, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(435, 22)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Account Name"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.GhostWhite
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 22)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "No."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(855, 12)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(8, 264)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1005, 354)
        Me.XtraTabControl1.TabIndex = 11
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(996, 324)
        Me.XtraTabPage1.Text = "Data"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.CrystalReportViewer1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(996, 324)
        Me.XtraTabPage2.Text = "Report"
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.DisplayStatusBar = False
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(996, 324)
        Me.CrystalReportViewer1.TabIndex = 0
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'GL02A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 682)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PopSearchLast)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL02A"
        Me.Text = "GL02A"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.PnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        CType(Me.TbxTRANS_NO_LAST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopSearchLast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopSearchLast.ResumeLayout(False)
        CType(Me.GridSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxPriorText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxREF2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDESC3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDESC2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDESC1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxTOTAL_CREDIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxTOTAL_DEBIT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxREF1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBOOK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxBOOK_DATE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxTRANS_NO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.TbxAccName15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxSec10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAccName3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxWeight6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDRCR10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxAmount3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxTotalWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
