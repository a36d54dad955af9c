''' <summary>
''' Lets the user pick one database entry from the INI file at inipath and copies that entry's
''' settings into Configuration before closing. Callers must set inipath and FiltedServerList before
''' the form loads. If FiltedServerList is non-empty it supplies the section numbers to list;
''' otherwise sections DATABASE_01 up to the DATABASE_COUNT value are listed. Load and the Select
''' button must use the same mapping, because the selected list index is turned back into a section
''' number. The Exit button ends the whole application.
''' </summary>
Public Class SelectServerForm
    Public inipath As String
    Public FiltedServerList As ArrayList

    ''' <summary>
    ''' Left empty so that normal painting adds nothing on top of the image drawn by
    ''' OnPaintBackground.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)

        Dim g As Graphics = pevent.Graphics
        g.DrawImage(My.Resources.Dialog, New Rectangle(0, 0, Width, Height))

    End Sub
    Private Sub SelectServerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim inif As New IniFile(inipath)
        ' Val reads only the leading number, so a missing key gives 5 and a non-numeric value
        ' gives 0, which lists no sections.
        Dim DB_CNT As Integer = CInt(Val(inif.GetString("GENERAL", "DATABASE_COUNT", "5")))
        ' SetServerDescToListBox
        If FiltedServerList.Count = 0 Then
            For i As Integer = 1 To DB_CNT
                ServerListBox.Items.Add(inif.GetString("DATABASE_" & i.ToString("00"), "DESCRIPTION", ""))
            Next
        Else
            For Each idat As Integer In FiltedServerList
                ServerListBox.Items.Add(inif.GetString("DATABASE_" & idat.ToString("00"), "DESCRIPTION", ""))
            Next
        End If

    End Sub

    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        'SelectServer
        If ServerListBox.SelectedIndex <> -1 Then
            Dim inif As New IniFile(inipath)
            Dim selectIndex As Integer
            ' With a filter, the list position maps through FiltedServerList: a filter of {3, 7}
            ' and index 1 gives DATABASE_07, while without a filter index 1 gives DATABASE_02.
            If FiltedServerList.Count > 0 Then
                selectIndex = CInt(FiltedServerList(ServerListBox.SelectedIndex))
            Else
                selectIndex = ServerListBox.SelectedIndex + 1
            End If
            Configuration.CFDescription = inif.GetString("DATABASE_" & selectIndex.ToString("00"), "DESCRIPTION", "XXX")
            Configuration.CFDataSource = inif.GetString("DATABASE_" & selectIndex.ToString("00"), "DATASOURCE", "XXX")
            Configuration.CFDatabase = inif.GetString("DATABASE_" & selectIndex.ToString("00"), "DATABASE_ACCOUNT", "XXX")
            Configuration.CFUser = inif.GetString("DATABASE_" & selectIndex.ToString("00"), "SQLUSER", "XXX")
            Configuration.CFPasswd = inif.GetString("DATABASE_" & selectIndex.ToString("00"), "SQLPASSWD", "PASSWORD_PLACEHOLDER")
            Me.Close()
        Else
            MsgBox("กรุณาเลือก Server ก่อน")
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        End
    End Sub
End Class
