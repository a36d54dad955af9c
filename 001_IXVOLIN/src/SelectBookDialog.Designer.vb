<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectBookDialog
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
        Me.Groupbox1 = New DevExpress.XtraEditors.GroupControl
        Me.LstBook = New System.Windows.Forms.ListBox
        Me.BtnSelect = New DevExpress.XtraEditors.SimpleButton
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        CType(Me.Groupbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Groupbox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Groupbox1
        '
        Me.Groupbox1.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.Groupbox1.Appearance.Options.UseForeColor = True
        Me.Groupbox1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Groupbox1.AppearanceCaption.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Groupbox1.AppearanceCaption.Options.UseFont = True
        Me.Groupbox1.AppearanceCaption.Options.UseForeColor = True
        Me.Groupbox1.Controls.Add(Me.LstBook)
        Me.Groupbox1.Controls.Add(Me.BtnSelect)
        Me.Groupbox1.Location = New System.Drawing.Point(10, 12)
        Me.Groupbox1.LookAndFeel.SkinName = "Money Twins 2"
        Me.Groupbox1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Groupbox1.Name = "Groupbox1"
        Me.Groupbox1.Size = New System.Drawing.Size(437, 300)
        Me.Groupbox1.TabIndex = 4
        Me.Groupbox1.Text = "เลือกสมุดรายวัน"
        '
        'LstBook
        '
        Me.LstBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LstBook.FormattingEnabled = True
        Me.LstBook.ItemHeight = 24
        Me.LstBook.Items.AddRange(New Object() {"1. สมุดซื้อ" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(Purchase Journal)", "2. สมุดขาย" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(Sale Journal)", "3. สมุดเงินสดรับ" & Global.Microsoft.VisualBasic.ChrW(9) & "(Cash Receipt Journal)", "4. สมุดเงินสดจ่าย" & Global.Microsoft.VisualBasic.ChrW(9) & "(Cash Payment Journal)", "5. สมุดเช็ครับ" & Global.Microsoft.VisualBasic.ChrW(9) & "(Cheque Receipt Journal)", "6. สมุดเช็คจ่าย" & Global.Microsoft.VisualBasic.ChrW(9) & "(Cheque Receipt Journal)", "7. สมุดรายวันทั่วไป" & Global.Microsoft.VisualBasic.ChrW(9) & "(General Journal)"})
        Me.LstBook.Location = New System.Drawing.Point(5, 32)
        Me.LstBook.Name = "LstBook"
        Me.LstBook.Size = New System.Drawing.Size(427, 196)
        Me.LstBook.TabIndex = 2
        '
        'BtnSelect
        '
        Me.BtnSelect.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSelect.Appearance.Options.UseFont = True
        Me.BtnSelect.Location = New System.Drawing.Point(5, 247)
        Me.BtnSelect.LookAndFeel.SkinName = "Money Twins 2"
        Me.BtnSelect.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(427, 48)
        Me.BtnSelect.TabIndex = 1
        Me.BtnSelect.Text = "OK"
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'SelectBookDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.Groupbox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "SelectBookDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SelectBookDialog"
        CType(Me.Groupbox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Groupbox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Groupbox1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BtnSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
    Friend WithEvents LstBook As System.Windows.Forms.ListBox
End Class
