<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblServer = New DevExpress.XtraEditors.LabelControl
        Me.LblUserID = New DevExpress.XtraEditors.LabelControl
        Me.LblPassword = New DevExpress.XtraEditors.LabelControl
        Me.TbxUserID = New System.Windows.Forms.TextBox
        Me.TbxPassword = New System.Windows.Forms.TextBox
        Me.BtnOK = New DevExpress.XtraEditors.SimpleButton
        Me.BtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'LblServer
        '
        Me.LblServer.Location = New System.Drawing.Point(44, 90)
        Me.LblServer.Name = "LblServer"
        Me.LblServer.Size = New System.Drawing.Size(339, 16)
        '
        'LblUserID
        '
        Me.LblUserID.Location = New System.Drawing.Point(44, 124)
        Me.LblUserID.Name = "LblUserID"
        Me.LblUserID.Text = "รหัสผู้ใช้ :"
        '
        'LblPassword
        '
        Me.LblPassword.Location = New System.Drawing.Point(44, 158)
        Me.LblPassword.Name = "LblPassword"
        Me.LblPassword.Text = "รหัสผ่าน :"
        '
        'TbxUserID
        '
        Me.TbxUserID.Location = New System.Drawing.Point(140, 121)
        Me.TbxUserID.Name = "TbxUserID"
        Me.TbxUserID.Size = New System.Drawing.Size(200, 20)
        Me.TbxUserID.TabIndex = 0
        '
        'TbxPassword
        '
        Me.TbxPassword.Location = New System.Drawing.Point(140, 155)
        Me.TbxPassword.Name = "TbxPassword"
        Me.TbxPassword.PasswordChar = "*"c
        Me.TbxPassword.Size = New System.Drawing.Size(200, 20)
        Me.TbxPassword.TabIndex = 1
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(389, 116)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 42)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Text = "OK"
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(389, 192)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 42)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "CANCEL"
        '
        'LoginForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.IXVOLIN.My.Resources.Resources.background_login
        Me.ClientSize = New System.Drawing.Size(500, 260)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.TbxPassword)
        Me.Controls.Add(Me.TbxUserID)
        Me.Controls.Add(Me.LblPassword)
        Me.Controls.Add(Me.LblUserID)
        Me.Controls.Add(Me.LblServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "LoginForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LOGIN"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblServer As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblUserID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TbxUserID As System.Windows.Forms.TextBox
    Friend WithEvents TbxPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCancel As DevExpress.XtraEditors.SimpleButton
End Class
