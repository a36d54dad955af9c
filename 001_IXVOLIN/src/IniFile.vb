''' <summary>
''' Reads the program's settings file (CFG_MULTISERVER.INI): sections in [brackets] holding
''' key=value lines. Section and key names match in any letter case.
''' </summary>
Public Class IniFile
    Private ReadOnly path As String

    Public Sub New(ByVal path As String)
        Me.path = path
    End Sub

    Public Function IsCFGFileExit() As Boolean
        Return IO.File.Exists(path)
    End Function

    ''' <summary>
    ''' Every call reads the file again from the top and tracks the last [section] header seen. The
    ''' first key=value line under a matching section with a matching key wins. A missing file,
    ''' section or key returns defaultValue.
    ''' </summary>
    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        If Not IsCFGFileExit() Then Return defaultValue
        Dim current As String = ""
        For Each rawLine As String In IO.File.ReadAllLines(path)
            Dim line As String = rawLine.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                current = line.Substring(1, line.Length - 2).Trim()
            ElseIf String.Compare(current, section, True) = 0 AndAlso line.Contains("=") Then
                ' Only the first '=' splits the line, so "conn=a=b" gives key conn and value a=b.
                Dim pos As Integer = line.IndexOf("=")
                If String.Compare(line.Substring(0, pos).Trim(), key, True) = 0 Then
                    Return line.Substring(pos + 1).Trim()
                End If
            End If
        Next
        Return defaultValue
    End Function
End Class
