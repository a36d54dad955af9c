Imports DevExpress.XtraEditors.Mask

Public Class TextBoxWithSearch
    ''' <summary>
    ''' Name of the result column whose value is copied into the text box when a grid row is picked.
    ''' </summary>
    Dim SearchKey As String = ""
    ''' <summary>
    ''' Placeholder in the query text. BindSearchKey inlines it inside quoted literals, and the
    ''' command binds it as a parameter everywhere else.
    ''' </summary>
    Dim SearchReplaceKey As String = "@_KEY"
    Dim SearchQuery As String = ""
    Dim SearchDT As New DataTable
    Dim SearchSqlconn As SqlClient.SqlConnection
    Public Overrides Property Text() As String
        Get
            Return PopUpTextBox.Text
        End Get
        Set(ByVal value As String)
            PopUpTextBox.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Runs the stored query with the trimmed text as the key and shows the rows in the grid.
    ''' InitControl must have been called first. Any error is shown in a message box, and the
    ''' connection is closed in every case.
    ''' </summary>
    Private Sub Search()
        Try
            SearchSqlconn.Open()
            Dim cmd As SqlClient.SqlCommand = SearchSqlconn.CreateCommand
            Dim keyText As String = PopUpTextBox.Text.Trim
            cmd.CommandText = BindSearchKey(SearchQuery, keyText)
            cmd.Parameters.AddWithValue(SearchReplaceKey, keyText)
            Dim AdapterDT As New SqlClient.SqlDataAdapter
            AdapterDT.SelectCommand = cmd
            ' Clearing first stops rows from the previous search being kept, and reusing the same
            ' table keeps the grid bound to one object.
            SearchDT.Clear()
            AdapterDT.Fill(SearchDT)
            GridControl1.DataSource = SearchDT
            GridView1.PopulateColumns(SearchDT)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
    End Sub
    Private Function BindSearchKey(ByVal query As String, ByVal keyText As String) As String
        ' Inside a string literal the key text is embedded as literal content;
        ' elsewhere the placeholder stays as a command parameter.
        Dim sb As New System.Text.StringBuilder
        Dim inQuote As Boolean = False
        Dim i As Integer = 0
        While i < query.Length
            If inQuote AndAlso i <= query.Length - SearchReplaceKey.Length AndAlso _
               String.CompareOrdinal(query, i, SearchReplaceKey, 0, SearchReplaceKey.Length) = 0 Then
                sb.Append(keyText.Replace("'", "''"))
                i += SearchReplaceKey.Length
            Else
                If query(i) = "'"c Then inQuote = Not inQuote
                sb.Append(query(i))
                i += 1
            End If
        End While
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Must run before the popup first opens. The given mask settings are copied into the editor.
    ''' </summary>
    Public Sub InitControl(ByVal sqlconn As SqlClient.SqlConnection, _
                           ByVal Key As String, ByVal Query As String, _
                           ByVal TextMask As DevExpress.XtraEditors.Mask.MaskProperties)
        SearchSqlconn = sqlconn
        SearchQuery = Query
        SearchKey = Key
        PopUpTextBox.Properties.Mask.Assign(TextMask)
    End Sub
    Private Sub PopUpTextBox_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopUpTextBox.Popup
        Search()
    End Sub
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridControl1.IsFocused AndAlso SearchDT.Rows.Count > 0 Then
            PopUpTextBox.Text = GridView1.GetFocusedRowCellValue(SearchKey).ToString
        End If
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Because of the focus check, only row moves made inside the grid copy the key value. Row
        ' handle -999999 is skipped.
        If GridControl1.IsFocused AndAlso e.FocusedRowHandle <> -999999 Then
            PopUpTextBox.Text = GridView1.GetFocusedRowCellValue(SearchKey).ToString
        End If
    End Sub

    ''' <summary>
    ''' A double-click picks the focused row and closes the popup.
    ''' </summary>
    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        If GridControl1.IsFocused AndAlso SearchDT.Rows.Count > 0 Then
            PopUpTextBox.Text = GridView1.GetFocusedRowCellValue(SearchKey).ToString
            PopUpTextBox.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Enter only closes the popup, keeping the value already copied when the focused row changed.
    ''' </summary>
    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
        If e.KeyCode = Keys.Enter Then PopUpTextBox.ClosePopup()
    End Sub

End Class
