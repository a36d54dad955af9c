''' <summary>
''' Loads the relative path "Release Notes.txt" into TextBox1 when the dialog opens, and shows a
''' message if reading throws; OK closes the dialog.
''' </summary>
Public Class ReleaseNoteDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub
    Private Sub ReleaseNoteDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim sr As System.IO.StreamReader = System.IO.File.OpenText("Release Notes.txt")
            TextBox1.Text = sr.ReadToEnd()
            ' Places the caret at the start with nothing selected.
            TextBox1.Select(0, 0)
            sr.Close()
        Catch ex As Exception
            ' Any exception raised while opening or reading ends up here.
            MsgBox("File 'Release Notes.txt' not found.")
        End Try

    End Sub

End Class
