''' <summary>
''' Form for viewing and changing the current accounting month and year. Load fills the two text
''' boxes from the labels of AcMonthYear1 and sets the connection string on sqlconn, which each
''' button then opens and closes. BtnGetMonthYear reads the values from the database into the
''' globals ACC_MONTH and ACC_YEAR and then into the boxes. BtnChange applies the box values only to
''' those globals and the main menu labels. BtnSave first writes them through a stored procedure and
''' then does the same.
''' </summary>
Public Class GL00

    ''' <summary>
    ''' Returns False only when the query throws. If no row comes back, the globals keep their
    ''' earlier values and True is still returned.
    ''' </summary>
    Private Function GetACCMonthYear() As Boolean
        GetACCMonthYear = True

        Dim strSql As String

        Try
            sqlconn.Open()

            Dim sqlcmd As SqlClient.SqlCommand
            sqlcmd = sqlconn.CreateCommand()


            strSql = "select dbo.GET_CURRENT_MONTH() month, dbo.GET_CURRENT_year() year"
            sqlcmd.CommandText = strSql

            Dim dsReader As SqlClient.SqlDataReader

            dsReader = sqlcmd.ExecuteReader()
            If dsReader.Read() Then

                ACC_MONTH = CInt(dsReader("month"))
                ACC_YEAR = CInt(dsReader("year"))
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
            GetACCMonthYear = False
        Finally
            sqlconn.Close()
        End Try
    End Function

    Private Sub GL00_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()

        TbxNewMonth.Text = AcMonthYear1.LblMonth.Text
        TbxNewYear.Text = AcMonthYear1.LblYear.Text
    End Sub

    ''' <summary>
    ''' Nothing is written to the database here. Val reads leading digits only, so "3x" gives 3 and
    ''' blank text gives 0.
    ''' </summary>
    Private Sub BtnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChange.Click
        'Global ACC_MONTH, ACC_YEAR เปลี่ยนค่า
        'Form main menu ใส่ AcMonthYear
        ACC_MONTH = Val(TbxNewMonth.Text)
        ACC_YEAR = Val(TbxNewYear.Text)
        MainMenu.AcMonthYear1.LblMonth.Text = ACC_MONTH
        MainMenu.AcMonthYear1.LblYear.Text = ACC_YEAR

        Me.Close()
    End Sub

    Private Sub BtnGetMonthYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetMonthYear.Click
        If GetACCMonthYear() = False Then
            MsgBox("Error Get ACC_MONTH, ACC_YEAR")
            Exit Sub
        End If

        TbxNewMonth.Text = ACC_MONTH
        TbxNewYear.Text = ACC_YEAR
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        'Global ACC_MONTH, ACC_YEAR เปลี่ยนค่า
        'Form main menu ใส่ AcMonthYear

        Try
            sqlconn.Open()

            Dim sqlcmd As SqlClient.SqlCommand
            sqlcmd = sqlconn.CreateCommand()
            sqlcmd.CommandType = CommandType.StoredProcedure
            ' One command runs twice. The CURRENT_MONTH row is saved first, and then only the name
            ' and value parameters are switched for CURRENT_YEAR.
            sqlcmd.CommandText = "[UPDATE_GL_LOV_MASTER]"
            sqlcmd.Parameters.AddWithValue("@P_TYPE", "SYSDATA")
            sqlcmd.Parameters.AddWithValue("@P_SUBTYPE", DBNull.Value)
            sqlcmd.Parameters.AddWithValue("@P_ITEM_NAME", "CURRENT_MONTH")
            sqlcmd.Parameters.AddWithValue("@P_ITEM_VALUE", TbxNewMonth.Text)
            sqlcmd.Parameters.AddWithValue("@P_USER_ID", LoginUser)
            sqlcmd.ExecuteNonQuery()
            sqlcmd.Parameters("@P_ITEM_NAME").Value = "CURRENT_YEAR"
            sqlcmd.Parameters("@P_ITEM_VALUE").Value = TbxNewYear.Text
            sqlcmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
            ' Finally still closes the connection. The globals and labels stay unchanged and the
            ' form stays open.
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

        ACC_MONTH = Val(TbxNewMonth.Text)
        ACC_YEAR = Val(TbxNewYear.Text)


        MainMenu.AcMonthYear1.LblMonth.Text = ACC_MONTH
        MainMenu.AcMonthYear1.LblYear.Text = ACC_YEAR

        Me.Close()
    End Sub
End Class
