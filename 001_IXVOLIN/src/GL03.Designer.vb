<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL03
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
        Me.BtnProcess = New DevExpress.XtraEditors.SimpleButton
        Me.PnlHeader = New DevExpress.XtraEditors.PanelControl
        Me.CboBranch = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TbxYear = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TbxMonth = New DevExpress.XtraEditors.TextEdit
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        CType(Me.TbxYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LblTitle.Location = New System.Drawing.Point(15, 5)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(663, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GL03 ประมวลผลสิ้นเดือน"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.BtnProcess)
        Me.PanelControl1.Location = New System.Drawing.Point(855, 248)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(149, 48)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'BtnProcess
        '
        Me.BtnProcess.Location = New System.Drawing.Point(24, 5)
        Me.BtnProcess.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnProcess.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnProcess.Name = "BtnProcess"
        Me.BtnProcess.Size = New System.Drawing.Size(109, 36)
        Me.BtnProcess.TabIndex = 0
        Me.BtnProcess.Text = "Process"
        '
        'PnlHeader
        '
        Me.PnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlHeader.Controls.Add(Me.CboBranch)
        Me.PnlHeader.Controls.Add(Me.Label2)
        Me.PnlHeader.Controls.Add(Me.TbxYear)
        Me.PnlHeader.Controls.Add(Me.Label5)
        Me.PnlHeader.Controls.Add(Me.Label1)
        Me.PnlHeader.Controls.Add(Me.TbxMonth)
        Me.PnlHeader.Location = New System.Drawing.Point(12, 65)
        Me.PnlHeader.LookAndFeel.SkinName = "Money Twins 2"
        Me.PnlHeader.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(992, 177)
        Me.PnlHeader.TabIndex = 6
        Me.PnlHeader.Text = "PanelControl1"
        '
        'CboBranch
        '
        Me.CboBranch.Enabled = False
        Me.CboBranch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.CboBranch.FormattingEnabled = True
        Me.CboBranch.Location = New System.Drawing.Point(376, 37)
        Me.CboBranch.Name = "CboBranch"
        Me.CboBranch.Size = New System.Drawing.Size(407, 21)
        Me.CboBranch.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(342, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Year"
        '
        'TbxYear
        '
        Me.TbxYear.Enabled = False
        Me.TbxYear.Location = New System.Drawing.Point(376, 90)
        Me.TbxYear.Name = "TbxYear"
        Me.TbxYear.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxYear.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxYear.Properties.Mask.EditMask = "\d\d\d\d"
        Me.TbxYear.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxYear.Properties.Mask.ShowPlaceHolders = False
        Me.TbxYear.Size = New System.Drawing.Size(100, 20)
        Me.TbxYear.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Branch"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(334, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Month"
        '
        'TbxMonth
        '
        Me.TbxMonth.Enabled = False
        Me.TbxMonth.Location = New System.Drawing.Point(376, 64)
        Me.TbxMonth.Name = "TbxMonth"
        Me.TbxMonth.Properties.LookAndFeel.SkinName = "Money Twins 2"
        Me.TbxMonth.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TbxMonth.Properties.Mask.EditMask = "1|2|3|4|5|6|7|8|9|10|11|12"
        Me.TbxMonth.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxMonth.Properties.Mask.ShowPlaceHolders = False
        Me.TbxMonth.Size = New System.Drawing.Size(100, 20)
        Me.TbxMonth.TabIndex = 1
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(855, 12)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 2
        '
        'GL03
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 708)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL03"
        Me.Text = "GL03"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        Me.PnlHeader.PerformLayout()
        CType(Me.TbxYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BtnProcess As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CboBranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbxYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbxMonth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
End Class
