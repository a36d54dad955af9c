' Shows the GL02C report through ReportCtl1. On load it builds the parameter table and a hashtable
' of branch, book year and book month as strings, adds a titled tip holding a numbered list of ten
' entries, and passes all of these with a new GL02C_Report to InitReport. Closing the form enables
' the main menu's NavGL02C item again.
Partial Public Class GL02C

    Private Sub GL02C_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        My.Forms.MainMenu.NavGL02C.Enabled = True
    End Sub

    Private Sub GL02C_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = ReportCtl1.InitParameterTable("GL02C")
        Dim prmValue As Hashtable = New Hashtable
        prmValue.Add("BRANCHCODE", Configuration.CF_ACC_BRANCH_CODE.ToString)
        prmValue.Add("BOOKYEAR", GlobalFunction.ACC_YEAR.ToString)
        prmValue.Add("BOOKMONTH", GlobalFunction.ACC_MONTH.ToString)

        Dim rpt As New GL02C_Report()
        ReportCtl1.ReportTip.Items.AddTitle("รายชื่อสมุดรายวัน")
        ' Several entries end with ChrW(160), a non-breaking space, just before their line break.
        ReportCtl1.ReportTip.Items.Add("1. สมุดรายวันซื้อ" & vbCrLf _
                           & "2. สมุดรายวันทั่วไป" & ChrW(160) & vbCrLf _
                           & "3. ใบสำคัญจ่าย CHEQUE" & vbCrLf _
                           & "4. ใบสำคัญจ่าย ง/ส, บิล" & vbCrLf _
                           & "5. ใบสำคัญจ่าย (มมบ)" & vbCrLf _
                           & "6. ใบทดลองจ่ายยืมเงิน ง/ส" & ChrW(160) & vbCrLf _
                           & "7. รับเคลียร์ทดลองจ่าย" & ChrW(160) & vbCrLf _
                           & "8. ใบสำคัญรับ" & ChrW(160) & vbCrLf _
                           & "9. สมุดรายวันขาย" & vbCrLf _
                           & "10. ใบสำคัญรับเงินสด")
        ReportCtl1.InitReport(dt, rpt, "GL02C", prmValue)
    End Sub
End Class
