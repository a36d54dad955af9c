Imports System.Data.SqlClient
Public Class GL06B

    ''' <summary>
    ''' One connection is shared by the account lookup and the save. Each handler opens it and
    ''' closes it in Finally, so it stays closed between events.
    ''' </summary>
    Dim sqlconn As New SqlClient.SqlConnection

    Private Sub GL06B_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.navGL06B.Enabled = True
    End Sub

    Private Sub GL06B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string must be set before either handler calls Open.
        sqlconn.ConnectionString = GetSqlConnString()
        ' clearControl also blanks the year, so ACC_YEAR is written back afterwards. The clear
        ' button and a successful save repeat this pairing.
        clearControl()
        tbxYear.Text = ACC_YEAR.ToString
    End Sub

    Private Sub clearControl()
        tbxYear.Text = ""
        tbxAccNo.Text = ""
        tbxAccName.Text = ""
        tbxOldAmt.Text = ""
        tbxNewAmt.Text = ""
    End Sub

    Private Sub tbxAccNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAccNo.Leave
        ' A blank account number clears only the name and returns; any old amount already shown is
        ' left in place.
        If tbxAccNo.Text.Trim = "" Then
            tbxAccName.Text = ""
            Exit Sub
        ElseIf tbxAccNo.Text.Trim <> "" And tbxYear.Text <> "" Then
            Try
                sqlconn.Open()

                Dim sqlComm As SqlClient.SqlCommand
                Dim sqlReader As SqlClient.SqlDataReader

                sqlComm = sqlconn.CreateCommand
                ' The WHERE test on GC.ACC_TYPE removes rows with no matching GL_CHART entry, so
                ' only accounts of type '0' in branch 'M' for that year are found.
                sqlComm.CommandText = "SELECT GCD.ACC_NO, " & _
                                        " GCD.AC00, " & _
                                        " GC.ACC_NAME_THA " & _
                                        " FROM GL_CHART_DATA GCD LEFT JOIN GL_CHART GC ON GCD.ACC_NO = GC.ACC_NO " & _
                                        " WHERE GCD.ACC_YEAR = @P_ACC_YEAR " & _
                                        " AND GCD.ACC_NO = @P_ACC_NO " & _
                                        " AND GC.ACC_TYPE = '0' " & _
                                        " AND GCD.BRANCH_CODE = 'M' "

                sqlComm.Parameters.AddWithValue("@P_ACC_YEAR", tbxYear.Text.Trim)
                sqlComm.Parameters.AddWithValue("@P_ACC_NO", tbxAccNo.Text.Trim)

                sqlReader = sqlComm.ExecuteReader

                ' Only the first matching row is used. The typed account number is replaced by the
                ' stored ACC_NO, and AC00 becomes the old amount.
                If sqlReader.Read Then
                    tbxAccNo.Text = sqlReader.Item("ACC_NO").ToString
                    tbxAccName.Text = sqlReader.Item("ACC_NAME_THA").ToString
                    tbxOldAmt.Text = sqlReader.Item("AC00").ToString
                Else
                    tbxAccNo.Text = ""
                    tbxAccName.Text = ""
                    tbxOldAmt.Text = ""
                    MsgBox("ไม่พบบัญชีที่ระบุในปี " & tbxYear.Text)
                End If
                sqlReader.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clearControl()
        tbxYear.Text = ACC_YEAR.ToString
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Saving stops at the first failed check in checkData, before the connection is opened.
        If checkData() = False Then
            Exit Sub
        End If
        ' This flag is set only after ExecuteNonQuery returns. Any exception therefore skips the
        ' success message and the form reset.
        Dim updateStatus As Boolean = False
        Try
            sqlconn.Open()

            Dim sqlComm As SqlClient.SqlCommand
            sqlComm = sqlconn.CreateCommand
            sqlComm.CommandText = "UPDATE GL_CHART_DATA SET AC00 = @P_AC00 " & _
                                    " WHERE ACC_NO = @P_ACC_NO " & _
                                    " AND ACC_YEAR = @P_ACC_YEAR " & _
                                    " AND BRANCH_CODE = @P_BRANCH_CODE "

            ' The new amount is sent as the trimmed text. The affected row count is not read, so
            ' success depends only on the call not throwing.
            sqlComm.Parameters.AddWithValue("@P_AC00", tbxNewAmt.Text.Trim)
            sqlComm.Parameters.AddWithValue("@P_ACC_NO", tbxAccNo.Text.Trim)
            sqlComm.Parameters.AddWithValue("@P_ACC_YEAR", tbxYear.Text.Trim)
            ' Branch 'M' matches the branch the lookup filters on.
            sqlComm.Parameters.AddWithValue("@P_BRANCH_CODE", "M")

            sqlComm.ExecuteNonQuery()
            updateStatus = True
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
        If updateStatus Then
            MessageBox.Show("บันทึกข้อมูลเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            clearControl()
            tbxYear.Text = ACC_YEAR.ToString
        End If
    End Sub

    ''' <summary>
    ''' Checks year, account and new amount in that order, and returns False at the first blank one
    ''' after an error box. Trimming makes whitespace-only input count as blank, and only the
    ''' account and amount fields receive focus.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxYear.Text.Trim = "" Then
            MessageBox.Show("กรุณาเลือกปีที่ต้องการแก้ไข", "ผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        ElseIf tbxAccNo.Text.Trim = "" Then
            MessageBox.Show("กรุณากรอกรหัสบัญชีที่ต้องการแก้ไขข้อมูล", "ผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbxAccNo.Focus()
            Return False
        ElseIf tbxNewAmt.Text.Trim = "" Then
            MessageBox.Show("กรุณายอดยกมาค่าใหม่ที่ต้องการ", "ผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbxNewAmt.Focus()
            Return False
        Else
            Return True
        End If
    End Function

End Class
