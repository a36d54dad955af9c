<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL05C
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
        Me.LblTitle = New DevExpress.XtraEditors.LabelControl
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ReportCtl1 = New IXVOLIN.ReportCtl
        Me.PnlTitle = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Location = New System.Drawing.Point(3, 3)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(0, 13)
        Me.LblTitle.TabIndex = 18
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(855, 12)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 21
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl1.TabIndex = 19
        '
        'ReportCtl1
        '
        Me.ReportCtl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportCtl1.Location = New System.Drawing.Point(12, 65)
        Me.ReportCtl1.Name = "ReportCtl1"
        Me.ReportCtl1.Size = New System.Drawing.Size(992, 617)
        Me.ReportCtl1.TabIndex = 22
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
        Me.PnlTitle.Controls.Add(Me.LabelControl2)
        Me.PnlTitle.Location = New System.Drawing.Point(12, 12)
        Me.PnlTitle.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PnlTitle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(838, 47)
        Me.PnlTitle.TabIndex = 20
        Me.PnlTitle.Text = "PanelControl1"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("FreesiaUPC", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(15, 5)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(663, 37)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "GL05C REPORT งบกำไรขาดทุน"
        '
        'GL05C
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 694)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.AcMonthYear1)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.ReportCtl1)
        Me.Controls.Add(Me.PnlTitle)
        Me.Name = "GL05C"
        Me.Text = "GL05C"
        CType(Me.PnlTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTitle.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ReportCtl1 As IXVOLIN.ReportCtl
    Friend WithEvents PnlTitle As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
