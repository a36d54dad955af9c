''' <summary>
''' Shows the working period (GlobalFunction.ACC_MONTH / ACC_YEAR) as bare numbers. The labels are
''' filled when the control is created; GL00 writes the main menu's copy after a change.
''' </summary>
Public Class ACMonthYear
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents LblMonthCaption As New DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblYearCaption As New DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblMonth As New DevExpress.XtraEditors.LabelControl
    Friend WithEvents LblYear As New DevExpress.XtraEditors.LabelControl

    Public Sub New()
        LblMonthCaption.Text = "เดือน :"
        LblMonthCaption.Location = New System.Drawing.Point(8, 6)
        LblMonth.Location = New System.Drawing.Point(90, 6)
        LblYearCaption.Text = "ปี :"
        LblYearCaption.Location = New System.Drawing.Point(8, 26)
        LblYear.Location = New System.Drawing.Point(90, 26)
        LblMonth.Text = ACC_MONTH
        LblYear.Text = ACC_YEAR
        Me.Controls.AddRange(New System.Windows.Forms.Control() {LblMonthCaption, LblMonth, LblYearCaption, LblYear})
        Me.Size = New System.Drawing.Size(149, 47)
    End Sub
End Class
