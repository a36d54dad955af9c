' Picks a database section from an INI file by matching this machine's IPv4 address against each
' section's IP prefix, then builds SQL Server connection strings from the chosen settings. It
' keeps connection settings and login state in module-level fields. ConfigLoader fills the CF
' fields only when exactly one section matches, and GetSqlConnString and checkMonthYear depend on
' those fields. checkMonthYear reports whether a given accounting month and year is locked.
Imports System.Data.SqlClient
Module Configuration
    Public CFDescription
    Public CFDataSource
    Public CFDatabase
    Public CFFactoryDatabase
    Public CFUser
    Public CFPasswd
    Public CF_ACC_BRANCH_CODE


    Public LoginUser
    Public LoginName
    Public LoginLevel
    Public LoginManagerFlag
    Public LoginAccountFlag
    Public AuthenStatus As Boolean

    Public Function ConfigLoader(ByVal inipath As String) As ArrayList
        Dim m_HostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Environment.MachineName)
        Dim aryIPAddress() As System.Net.IPAddress = m_HostEntry.AddressList
        ' The first non-loopback IPv4 address the DNS lookup returns is compared against the
        ' configured prefixes; the first address is used when there is none.
        Dim m_strIPAddress As String = aryIPAddress(0).ToString()
        For Each addr As System.Net.IPAddress In aryIPAddress
            If addr.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork AndAlso Not System.Net.IPAddress.IsLoopback(addr) Then
                m_strIPAddress = addr.ToString()
                Exit For
            End If
        Next
        Dim m_Array As New ArrayList
        Dim objIni As IniFile = New IniFile(inipath)
        Dim tmpArray As New ArrayList
        Dim m_auto As String
        ' A missing config file shows a message, and End then terminates the whole application.
        If objIni.IsCFGFileExit = False Then
            MsgBox("Program Config File not Exit.", MsgBoxStyle.OkOnly)
            End
        End If

        ' The count defaults to 5, while non-numeric text gives 0 through Val, so no sections are
        ' read and an empty list is returned.
        Dim Iserver As Integer = Val(objIni.GetString("GENERAL", "DATABASE_COUNT", "5"))
        m_auto = objIni.GetString("GENERAL", "AUTO_SELECT_SERVER", "")
        ' Only a case-insensitive "FALSE" skips matching; an empty or any other value carries on.
        If m_auto.ToUpper.CompareTo("FALSE") = 0 Then
            Return m_Array
        End If

        For i As Integer = 1 To Iserver
            ' Sections are named DATABASE_01, DATABASE_02 and so on by the "00" format.
            tmpArray.Add(objIni.GetString("DATABASE_" & i.ToString("00"), "IPFORMAT", "192.168.1"))
        Next

        Dim _dbindex As Integer = 0
        Dim sbstring As String
        For i As Integer = 0 To tmpArray.Count - 1
            sbstring = m_strIPAddress.Substring(0, Math.Min(m_strIPAddress.Length, tmpArray.Item(i).ToString.Length))

            If String.Compare(tmpArray.Item(i).ToString, sbstring) = 0 Then
                ' Stores the 1-based section number, not the list index.
                m_Array.Add(i + 1)
            End If
        Next

        ' With zero or several matches the CF fields stay unset; callers tell these cases apart by
        ' the list's Count.
        If m_Array.Count = 0 Then
            Return m_Array
        ElseIf m_Array.Count = 1 Then
            _dbindex = m_Array.Item(0)
            Try
                CFDescription = objIni.GetString("DATABASE_" & _dbindex.ToString("00"), "DESCRIPTION", "XXX")
                CFDataSource = objIni.GetString("DATABASE_" & _dbindex.ToString("00"), "DATASOURCE", "XXX")
                CFDatabase = objIni.GetString("DATABASE_" & _dbindex.ToString("00"), "DATABASE_ACCOUNT", "XXX")
                CFUser = objIni.GetString("DATABASE_" & _dbindex.ToString("00"), "SQLUSER", "XXX")
                CFPasswd = objIni.GetString("DATABASE_" & _dbindex.ToString("00"), "SQLPASSWD", "<SQL_PASSWORD>")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        Return m_Array

    End Function


    Public Function GetSqlConnString()
        GetSqlConnString = "workstation id=" + CFDataSource + ";packet size=4096;user id=" _
                + CFUser + ";Password=" + CFPasswd + ";data source=" _
                + CFDataSource + ";persist security info=False;initial catalog=" + CFDatabase
    End Function


    Function checkMonthYear(ByVal month As Integer, ByVal year As Integer) As Boolean

        Dim cn As New SqlConnection
        cn.ConnectionString = GetSqlConnString()
        Try
            cn.Open()
            Dim cm As SqlCommand = cn.CreateCommand
            ' Lock year and month are passed as string parameters.
            cm.CommandText = "SELECT * FROM GL_YEARMONTH_LOCK" & _
                                     " WHERE LOCK_YEAR = @LockYear " & _
                                     " AND LOCK_MONTH = @LockMonth " & _
                                     " AND GL_LOCK_FLAG = '*' "
            cm.Parameters.AddWithValue("@LockYear", CStr(year))
            cm.Parameters.AddWithValue("@LockMonth", CStr(month))
            Dim dr As SqlDataReader = cm.ExecuteReader
            ' Any matching row flagged '*' means the period is locked, so False is returned and
            ' editing is refused.
            If dr.Read Then
                MsgBox("เดือน " & month & " - ปี " & year & " มีการล็อกข้อมูลสำหรับประมวลผลแล้ว" & vbCrLf & "ไม่สามารถแก้ไขได้")
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' After an error the function ends without Return and so yields False.
            MsgBox(ex.Message)
        Finally
            ' Finally closes the connection after either Return as well as after an error.
            cn.Close()
        End Try
    End Function
End Module
