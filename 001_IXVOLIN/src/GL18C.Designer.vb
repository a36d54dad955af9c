<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL18C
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.AcMonthYear1 = New ACMonthYear
        Me.PnlTitle = New DevExpress.XtraEditors.PanelControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.TbxBranchCode = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.TbxYear = New DevExpress.XtraEditors.TextEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TbxMonthTo = New DevExpress.XtraEditors.TextEdit
        Me.TbxMonthFrom = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnViewReport = New DevExpress.XtraEditors.SimpleButton
        Me.RdoLang = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.TbxBranchCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxMonthTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxMonthFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RdoLang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CrystalReportViewer1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 61)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(992, 626)
        Me.PanelControl1.TabIndex = 2
        Me.PanelControl1.Text = "PanelControl1"
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(2, 2)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(988, 622)
        Me.CrystalReportViewer1.TabIndex = 0
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(855, 8)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 1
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
        Me.PnlTitle.Controls.Add(Me.Label5)
        Me.PnlTitle.Controls.Add(Me.TbxBranchCode)
        Me.PnlTitle.Controls.Add(Me.Label2)
        Me.PnlTitle.Controls.Add(Me.TbxYear)
        Me.PnlTitle.Controls.Add(Me.Label3)
        Me.PnlTitle.Controls.Add(Me.Label1)
        Me.PnlTitle.Controls.Add(Me.TbxMonthTo)
        Me.PnlTitle.Controls.Add(Me.TbxMonthFrom)
        Me.PnlTitle.Controls.Add(Me.Label4)
        Me.PnlTitle.Controls.Add(Me.BtnViewReport)
        Me.PnlTitle.Controls.Add(Me.RdoLang)
        Me.PnlTitle.Controls.Add(Me.LabelControl1)
        Me.PnlTitle.Location = New System.Drawing.Point(12, 8)
        Me.PnlTitle.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PnlTitle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(837, 47)
        Me.PnlTitle.TabIndex = 0
        Me.PnlTitle.Text = "PanelControl1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(559, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Branch"
        '
        'TbxBranchCode
        '
        Me.TbxBranchCode.EditValue = "M"
        Me.TbxBranchCode.EnterMoveNextControl = True
        Me.TbxBranchCode.Location = New System.Drawing.Point(604, 14)
        Me.TbxBranchCode.Name = "TbxBranchCode"
        Me.TbxBranchCode.Properties.Mask.EditMask = "A|M|E"
        Me.TbxBranchCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxBranchCode.Properties.Mask.ShowPlaceHolders = False
        Me.TbxBranchCode.Size = New System.Drawing.Size(34, 20)
        Me.TbxBranchCode.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(467, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Year"
        '
        'TbxYear
        '
        Me.TbxYear.EnterMoveNextControl = True
        Me.TbxYear.Location = New System.Drawing.Point(502, 14)
        Me.TbxYear.Name = "TbxYear"
        Me.TbxYear.Properties.Mask.EditMask = "\d\d\d\d"
        Me.TbxYear.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxYear.Properties.Mask.ShowPlaceHolders = False
        Me.TbxYear.Size = New System.Drawing.Size(48, 20)
        Me.TbxYear.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(415, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(312, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Month From"
        '
        'TbxMonthTo
        '
        Me.TbxMonthTo.EditValue = "12"
        Me.TbxMonthTo.EnterMoveNextControl = True
        Me.TbxMonthTo.Location = New System.Drawing.Point(428, 14)
        Me.TbxMonthTo.Name = "TbxMonthTo"
        Me.TbxMonthTo.Properties.Mask.EditMask = "1|2|3|4|5|6|7|8|9|10|11|12"
        Me.TbxMonthTo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxMonthTo.Properties.Mask.ShowPlaceHolders = False
        Me.TbxMonthTo.Size = New System.Drawing.Size(34, 20)
        Me.TbxMonthTo.TabIndex = 4
        '
        'TbxMonthFrom
        '
        Me.TbxMonthFrom.EditValue = "1"
        Me.TbxMonthFrom.EnterMoveNextControl = True
        Me.TbxMonthFrom.Location = New System.Drawing.Point(379, 14)
        Me.TbxMonthFrom.Name = "TbxMonthFrom"
        Me.TbxMonthFrom.Properties.Mask.EditMask = "1|2|3|4|5|6|7|8|9|10|11|12"
        Me.TbxMonthFrom.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxMonthFrom.Properties.Mask.ShowPlaceHolders = False
        Me.TbxMonthFrom.Size = New System.Drawing.Size(34, 20)
        Me.TbxMonthFrom.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(644, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Language"
        '
        'BtnViewReport
        '
        Me.BtnViewReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnViewReport.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnViewReport.Appearance.Options.UseFont = True
        Me.BtnViewReport.Image = My.Resources.Resources.iCandy_Junior_023_30
        Me.BtnViewReport.Location = New System.Drawing.Point(781, 5)
        Me.BtnViewReport.Name = "BtnViewReport"
        Me.BtnViewReport.Size = New System.Drawing.Size(51, 31)
        Me.BtnViewReport.TabIndex = 11
        '
        'RdoLang
        '
        Me.RdoLang.EditValue = "0"
        Me.RdoLang.Location = New System.Drawing.Point(703, 3)
        Me.RdoLang.Name = "RdoLang"
        Me.RdoLang.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.RdoLang.Properties.Appearance.Options.UseBackColor = True
        Me.RdoLang.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.RdoLang.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "ไทย"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "English")})
        Me.RdoLang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdoLang.Size = New System.Drawing.Size(72, 42)
        Me.RdoLang.TabIndex = 10
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("FreesiaUPC", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(15, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(313, 37)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "GL18C REPORT งบกำไรขาดทุน"
        '
        'GL18C
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 694)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL18C"
        Me.Text = "GL18C"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        Me.PnlTitle.PerformLayout()
        CType(Me.TbxBranchCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxMonthTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxMonthFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RdoLang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents AcMonthYear1 As ACMonthYear
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnViewReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RdoLang As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbxYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbxMonthTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxMonthFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TbxBranchCode As DevExpress.XtraEditors.TextEdit
End Class
