Imports System.Data.SqlClient

''' <summary>
''' Login dialog shown by MainMenu after the server is chosen. A good user id and password fill
''' the Login* globals and CF_ACC_BRANCH_CODE from the user's CS_USER row and set AuthenStatus.
''' </summary>
Public Class LoginForm

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' An empty user id is refused before any connection is opened. An empty password is still
        ' sent to the query.
        If TbxUserID.Text = "" Then
            MsgBox("กรุณากรอกรหัสผู้ใช้")
            TbxUserID.Focus()
            Exit Sub
        End If

        ' The connection is closed in Finally on every path, including the Exit Sub after a failed
        ' Read.
        Dim cn As New SqlConnection(GetSqlConnString())
        Try
            cn.Open()
            Dim cm As SqlCommand = cn.CreateCommand
            cm.CommandText = "SELECT USER_ID, USER_NAME, USER_LEVEL, MANAGER_FLAG, ACCOUNT_FLAG, ACC_BRANCH_CODE" & _
                             " FROM CS_USER WHERE USER_ID = @USER_ID AND PASSWORD = @PASSWORD"
            ' The typed id and password go in as parameter values, and a row is found only when
            ' both match the same CS_USER row.
            cm.Parameters.AddWithValue("@USER_ID", TbxUserID.Text)
            cm.Parameters.AddWithValue("@PASSWORD", TbxPassword.Text)
            Dim dr As SqlDataReader = cm.ExecuteReader
            ' No row means the id or password is wrong. Only the password box is cleared, so the
            ' user can retype it under the same id.
            If Not dr.Read Then
                MsgBox("รหัสผู้ใช้หรือรหัสผ่านไม่ถูกต้อง")
                TbxPassword.Text = ""
                TbxPassword.Focus()
                Exit Sub
            End If
            ' Only the first row is read. All the globals are filled before AuthenStatus becomes
            ' True.
            LoginUser = dr("USER_ID").ToString
            LoginName = dr("USER_NAME").ToString
            LoginLevel = dr("USER_LEVEL").ToString
            LoginManagerFlag = dr("MANAGER_FLAG").ToString
            LoginAccountFlag = dr("ACCOUNT_FLAG").ToString
            CF_ACC_BRANCH_CODE = dr("ACC_BRANCH_CODE").ToString
            AuthenStatus = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Cancel sets AuthenStatus to False explicitly rather than leaving whatever value it held.
        AuthenStatus = False
        Me.Close()
    End Sub
End Class
