<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GL00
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.AcMonthYear1 = New IXVOLIN.ACMonthYear
        Me.BtnGetMonthYear = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.BtnChange = New DevExpress.XtraEditors.SimpleButton
        Me.TbxNewYear = New DevExpress.XtraEditors.TextEdit
        Me.TbxNewMonth = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TbxNewYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxNewMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.AcMonthYear1)
        Me.GroupControl1.Location = New System.Drawing.Point(8, 8)
        Me.GroupControl1.LookAndFeel.SkinName = "Money Twins 2"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(275, 91)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "เดือน/ปี ของแฟ้มที่ใช้งานอยู่"
        '
        'AcMonthYear1
        '
        Me.AcMonthYear1.BackColor = System.Drawing.Color.Transparent
        Me.AcMonthYear1.Location = New System.Drawing.Point(63, 32)
        Me.AcMonthYear1.Name = "AcMonthYear1"
        Me.AcMonthYear1.Size = New System.Drawing.Size(149, 47)
        Me.AcMonthYear1.TabIndex = 0
        '
        'BtnGetMonthYear
        '
        Me.BtnGetMonthYear.Location = New System.Drawing.Point(59, 29)
        Me.BtnGetMonthYear.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnGetMonthYear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnGetMonthYear.Name = "BtnGetMonthYear"
        Me.BtnGetMonthYear.Size = New System.Drawing.Size(156, 32)
        Me.BtnGetMonthYear.TabIndex = 0
        Me.BtnGetMonthYear.Text = "เรียกใช้ เดือน ปี จากฐานข้อมูล"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.BtnGetMonthYear)
        Me.GroupControl2.Controls.Add(Me.BtnChange)
        Me.GroupControl2.Controls.Add(Me.TbxNewYear)
        Me.GroupControl2.Controls.Add(Me.TbxNewMonth)
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Location = New System.Drawing.Point(8, 105)
        Me.GroupControl2.LookAndFeel.SkinName = "Money Twins 2"
        Me.GroupControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(275, 197)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "แก้ไข เดือน/ปี ของแฟ้มที่ใช้งาน"
        '
        'BtnChange
        '
        Me.BtnChange.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnChange.Appearance.Options.UseFont = True
        Me.BtnChange.Location = New System.Drawing.Point(57, 147)
        Me.BtnChange.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnChange.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnChange.Name = "BtnChange"
        Me.BtnChange.Size = New System.Drawing.Size(160, 40)
        Me.BtnChange.TabIndex = 3
        Me.BtnChange.Text = "ใช้งาน"
        '
        'TbxNewYear
        '
        Me.TbxNewYear.EditValue = "2007"
        Me.TbxNewYear.EnterMoveNextControl = True
        Me.TbxNewYear.Location = New System.Drawing.Point(125, 107)
        Me.TbxNewYear.Name = "TbxNewYear"
        Me.TbxNewYear.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxNewYear.Properties.Appearance.Options.UseFont = True
        Me.TbxNewYear.Properties.Mask.EditMask = "[0-9]{4}"
        Me.TbxNewYear.Properties.Mask.IgnoreMaskBlank = False
        Me.TbxNewYear.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxNewYear.Properties.Mask.ShowPlaceHolders = False
        Me.TbxNewYear.Size = New System.Drawing.Size(96, 35)
        Me.TbxNewYear.TabIndex = 2
        '
        'TbxNewMonth
        '
        Me.TbxNewMonth.EditValue = "6"
        Me.TbxNewMonth.EnterMoveNextControl = True
        Me.TbxNewMonth.Location = New System.Drawing.Point(125, 67)
        Me.TbxNewMonth.Name = "TbxNewMonth"
        Me.TbxNewMonth.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbxNewMonth.Properties.Appearance.Options.UseFont = True
        Me.TbxNewMonth.Properties.Mask.EditMask = "1|2|3|4|5|6|7|8|9|10|11|12"
        Me.TbxNewMonth.Properties.Mask.IgnoreMaskBlank = False
        Me.TbxNewMonth.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxNewMonth.Properties.Mask.ShowPlaceHolders = False
        Me.TbxNewMonth.Size = New System.Drawing.Size(96, 35)
        Me.TbxNewMonth.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(60, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Year"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(45, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Month"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(65, 308)
        Me.BtnSave.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(160, 32)
        Me.BtnSave.TabIndex = 2
        Me.BtnSave.Text = "บันทึกลงฐานข้อมูล"
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'GL00
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 344)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GL00"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GL00 กำหนด เดือน/ปี ของแฟ้มเพื่อใช้งาน"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TbxNewYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxNewMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AcMonthYear1 As IXVOLIN.ACMonthYear
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BtnChange As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxNewYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxNewMonth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnGetMonthYear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
End Class
