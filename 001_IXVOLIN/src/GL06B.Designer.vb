<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL06B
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
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.tbxNewAmt = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.tbxOldAmt = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAccName = New DevExpress.XtraEditors.TextEdit
        Me.tbxAccNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tbxYear = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.tbxNewAmt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxOldAmt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAccName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAccNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlTitle.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PnlTitle.Controls.Add(Me.LblTitle)
        Me.PnlTitle.Location = New System.Drawing.Point(1, 3)
        Me.PnlTitle.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PnlTitle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(403, 47)
        Me.PnlTitle.TabIndex = 3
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
        Me.LblTitle.Size = New System.Drawing.Size(383, 37)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "GL06B แก้ไขยอดยกมาต้นปี"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.tbxNewAmt)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.tbxOldAmt)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.tbxAccName)
        Me.PanelControl1.Controls.Add(Me.tbxAccNo)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.tbxYear)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(1, 51)
        Me.PanelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(561, 176)
        Me.PanelControl1.TabIndex = 5
        Me.PanelControl1.Text = "PanelControl1"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(272, 135)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(23, 16)
        Me.LabelControl7.TabIndex = 11
        Me.LabelControl7.Text = "THB"
        '
        'tbxNewAmt
        '
        Me.tbxNewAmt.EnterMoveNextControl = True
        Me.tbxNewAmt.Location = New System.Drawing.Point(98, 132)
        Me.tbxNewAmt.Name = "tbxNewAmt"
        Me.tbxNewAmt.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNewAmt.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tbxNewAmt.Properties.Appearance.Options.UseFont = True
        Me.tbxNewAmt.Properties.Appearance.Options.UseForeColor = True
        Me.tbxNewAmt.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxNewAmt.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxNewAmt.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNewAmt.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxNewAmt.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxNewAmt.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxNewAmt.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxNewAmt.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxNewAmt.Properties.Mask.EditMask = "f2"
        Me.tbxNewAmt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxNewAmt.Size = New System.Drawing.Size(168, 22)
        Me.tbxNewAmt.TabIndex = 10
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(10, 135)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl6.TabIndex = 9
        Me.LabelControl6.Text = "New Amount :"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(272, 107)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(23, 16)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "THB"
        '
        'tbxOldAmt
        '
        Me.tbxOldAmt.Enabled = False
        Me.tbxOldAmt.EnterMoveNextControl = True
        Me.tbxOldAmt.Location = New System.Drawing.Point(98, 104)
        Me.tbxOldAmt.Name = "tbxOldAmt"
        Me.tbxOldAmt.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOldAmt.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tbxOldAmt.Properties.Appearance.Options.UseFont = True
        Me.tbxOldAmt.Properties.Appearance.Options.UseForeColor = True
        Me.tbxOldAmt.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOldAmt.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxOldAmt.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxOldAmt.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxOldAmt.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxOldAmt.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxOldAmt.Size = New System.Drawing.Size(168, 22)
        Me.tbxOldAmt.TabIndex = 7
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(16, 107)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Old Amount :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(21, 79)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(71, 16)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "ACC-Name :"
        '
        'tbxAccName
        '
        Me.tbxAccName.Enabled = False
        Me.tbxAccName.EnterMoveNextControl = True
        Me.tbxAccName.Location = New System.Drawing.Point(98, 76)
        Me.tbxAccName.Name = "tbxAccName"
        Me.tbxAccName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAccName.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tbxAccName.Properties.Appearance.Options.UseFont = True
        Me.tbxAccName.Properties.Appearance.Options.UseForeColor = True
        Me.tbxAccName.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAccName.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxAccName.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAccName.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAccName.Size = New System.Drawing.Size(426, 22)
        Me.tbxAccName.TabIndex = 4
        '
        'tbxAccNo
        '
        Me.tbxAccNo.EnterMoveNextControl = True
        Me.tbxAccNo.Location = New System.Drawing.Point(98, 48)
        Me.tbxAccNo.Name = "tbxAccNo"
        Me.tbxAccNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAccNo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tbxAccNo.Properties.Appearance.Options.UseFont = True
        Me.tbxAccNo.Properties.Appearance.Options.UseForeColor = True
        Me.tbxAccNo.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAccNo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxAccNo.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAccNo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAccNo.Size = New System.Drawing.Size(89, 22)
        Me.tbxAccNo.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(35, 51)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(57, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "ACC-No. :"
        '
        'tbxYear
        '
        Me.tbxYear.Enabled = False
        Me.tbxYear.EnterMoveNextControl = True
        Me.tbxYear.Location = New System.Drawing.Point(98, 20)
        Me.tbxYear.Name = "tbxYear"
        Me.tbxYear.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxYear.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tbxYear.Properties.Appearance.Options.UseFont = True
        Me.tbxYear.Properties.Appearance.Options.UseForeColor = True
        Me.tbxYear.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxYear.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxYear.Size = New System.Drawing.Size(70, 22)
        Me.tbxYear.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(53, 23)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(39, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "YEAR :"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(394, 233)
        Me.btnSave.LookAndFeel.SkinName = "Money Twins"
        Me.btnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(81, 45)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "SAVE"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(481, 233)
        Me.btnClear.LookAndFeel.SkinName = "Money Twins"
        Me.btnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(81, 45)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "CLEAR"
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(410, 3)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(152, 47)
        Me.AcMonthYear1.TabIndex = 4
        '
        'GL06B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 285)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL06B"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GL06B - EDIT BEFORE AMOUNT"
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.tbxNewAmt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxOldAmt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAccName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAccNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxAccName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxAccNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxNewAmt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxOldAmt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
End Class
