' Loads journal books from gl_journal_type into a list when the dialog opens, preselects the first
' one, and closes when Select is clicked.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class SelectBookDialog

    Private Sub SelectBookDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconn.ConnectionString = GetSqlConnString()

        Try
            sqlconn.Open()


            Dim sqlcomm As SqlCommand
            sqlcomm = sqlconn.CreateCommand
            sqlcomm.CommandText = "select book_no, book_name_tha, book_name_eng from gl_journal_type order by book_no"
            Dim rd As SqlDataReader
            rd = sqlcomm.ExecuteReader

            LstBook.Items.Clear()
            While rd.Read()
                ' Each item reads "book_no. Thai name (English name)", with both names trimmed.
                LstBook.Items.Add(rd("book_no") & ". " & rd("book_name_tha").ToString().Trim() & " (" _
                    & rd("book_name_eng").ToString().Trim() & ")")
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs after a success or a caught error, so the connection is closed either way.
            sqlconn.Close()
        End Try

        ' An empty list, from no rows or a failed query, would make setting SelectedIndex to 0
        ' fail.
        If LstBook.Items.Count > 0 Then
            LstBook.SelectedIndex = 0
        End If
    End Sub

    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        ' Only closes the dialog; the chosen item stays selected in LstBook.
        Close()
    End Sub
End Class
