Imports IXVOLIN

''' <summary>
''' Each test writes its INI text to its own temporary file and passes that file's path to
''' Configuration.ConfigLoader. The tests then check the sequence it returns and the values it
''' leaves in Configuration's shared fields.
''' </summary>
Public Class ConfigurationTests
    Private Function WriteIni(ByVal text As String) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, text)
        Return path
    End Function

    <Fact>
    Public Sub ConfigLoaderWithAutoSelectOffLoadsNothing()
        ' Puts a known value into CFDatabase so the test can later prove that ConfigLoader left it
        ' untouched when AUTO_SELECT_SERVER is false.
        Configuration.CFDatabase = "BEFORE"
        Dim path = WriteIni("[GENERAL]" & vbCrLf & "DATABASE_COUNT=1" & vbCrLf & "AUTO_SELECT_SERVER=false" & vbCrLf &
                            "[DATABASE_01]" & vbCrLf & "IPFORMAT=" & vbCrLf & "DATABASE_ACCOUNT=X" & vbCrLf)
        ' With auto-select off, the loader returns an empty sequence and fills no settings, even
        ' though the file still lists one database section.
        Assert.Empty(Configuration.ConfigLoader(path))
        Assert.Equal("BEFORE", Configuration.CFDatabase)
    End Sub

    <Fact>
    Public Sub ConfigLoaderPicksTheSectionMatchingThisMachine()
        ' The program compares the first IPv4 address that is not a loopback one, else the first address.
        Dim addresses = System.Net.Dns.GetHostEntry(Environment.MachineName).AddressList
        ' DefaultIfEmpty(addresses(0)) falls back to the first address when the host has no
        ' non-loopback IPv4 address. It throws if the host has no address at all.
        Dim address As String = addresses.Where(Function(a) a.AddressFamily = Net.Sockets.AddressFamily.InterNetwork AndAlso Not Net.IPAddress.IsLoopback(a)).
            DefaultIfEmpty(addresses(0)).First().ToString()
        Dim prefix As String = address.Substring(0, address.LastIndexOf("."c))
        ' The section name is in lower case and DESCRIPTION has spaces round its "=". Because the
        ' test expects "Main books", section names must match regardless of case and values must
        ' come back trimmed.
        Dim path = WriteIni("[GENERAL]" & vbCrLf & "DATABASE_COUNT=1" & vbCrLf & "AUTO_SELECT_SERVER=TRUE" & vbCrLf &
                            "[database_01]" & vbCrLf & "DESCRIPTION = Main books" & vbCrLf & "IPFORMAT=" & prefix & vbCrLf &
                            "DATASOURCE=host,1" & vbCrLf & "DATABASE_ACCOUNT=LORROZA_ACCOUNT" & vbCrLf &
                            "SQLUSER=u" & vbCrLf & "SQLPASSWD=p" & vbCrLf)
        ' ConfigLoader yields the numbers of the sections whose IPFORMAT fits this machine, here
        ' only section 1. It also copies that section's values into the CF fields checked next.
        Assert.Equal(New Object() {1}, Configuration.ConfigLoader(path).ToArray())
        Assert.Equal("Main books", Configuration.CFDescription)
        Assert.Equal("host,1", Configuration.CFDataSource)
        Assert.Equal("LORROZA_ACCOUNT", Configuration.CFDatabase)
        Assert.Equal("u", Configuration.CFUser)
        Assert.Equal("p", Configuration.CFPasswd)

        ' A prefix longer than the address matches nothing.
        path = WriteIni("[GENERAL]" & vbCrLf & "DATABASE_COUNT=1" & vbCrLf & "AUTO_SELECT_SERVER=TRUE" & vbCrLf &
                        "[DATABASE_01]" & vbCrLf & "IPFORMAT=" & address & ".255.255.255.255" & vbCrLf)
        ' Appending four more groups makes IPFORMAT longer than the address, so it can never be a
        ' prefix of it and no section is chosen.
        Assert.Empty(Configuration.ConfigLoader(path))
    End Sub

    <Fact>
    Public Sub ThaiDateBecomesDatabaseDate()
        ' The result only reorders dd/MM/yyyy into yyyy-MM-dd. The year is kept exactly as given,
        ' so 2567 stays 2567.
        Assert.Equal("2567-03-05", GlobalFunction.ThaiDate2DBDate("05/03/2567"))
    End Sub
End Class
