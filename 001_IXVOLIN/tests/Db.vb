Imports System.Data.SqlClient
Imports IXVOLIN

''' <summary>
''' Points the program's settings at a database of the SQL Server stand-in, as the server picker and
''' the login would, and runs the tests' own setup and checks through SqlClient.
''' </summary>
Public Module Db
    Public Const Main As String = "LORROZA_ACCOUNT"
    Public Const Ev As String = "LORROZA_ACCOUNT_EV"
    ''' <summary>The stand-in's address: test.sh starts it on IXVOLIN_TDS_PORT (the INI names the default port).</summary>
    Public ReadOnly DataSource As String = "127.0.0.1," & If(Environment.GetEnvironmentVariable("IXVOLIN_TDS_PORT"), "14330")

    Public Sub Use(ByVal database As String, Optional ByVal user As String = "TESTER")
        Configuration.CFDescription = database
        Configuration.CFDataSource = DataSource
        Configuration.CFDatabase = database
        Configuration.CFUser = "ixvolin"
        Configuration.CFPasswd = "ixvolin"
        Configuration.CF_ACC_BRANCH_CODE = If(database = Main, "M", "E")
        Configuration.LoginUser = user
    End Sub

    Private Function Command(ByVal cn As SqlConnection, ByVal sql As String, ByVal args() As Object) As SqlCommand
        Dim cm As SqlCommand = cn.CreateCommand()
        cm.CommandText = sql
        For i As Integer = 0 To args.Length - 1
            cm.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
        Next
        Return cm
    End Function

    ''' <summary>Runs a statement on the current database; values go in as @p0, @p1, ...</summary>
    Public Function Exec(ByVal sql As String, ByVal ParamArray args() As Object) As Integer
        Using cn As New SqlConnection(Configuration.GetSqlConnString())
            cn.Open()
            Return Command(cn, sql, args).ExecuteNonQuery()
        End Using
    End Function

    Public Function Query(ByVal sql As String, ByVal ParamArray args() As Object) As DataTable
        Using cn As New SqlConnection(Configuration.GetSqlConnString())
            cn.Open()
            Dim table As New DataTable()
            Call New SqlDataAdapter(Command(cn, sql, args)).Fill(table)
            Return table
        End Using
    End Function

    ''' <summary>The rows of a query, each as its values (invariant culture, NULL as nothing) joined by separator.</summary>
    Public Function Rows(ByVal separator As String, ByVal sql As String, ByVal ParamArray args() As Object) As String()
        Return Query(sql, args).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(separator, r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray()
    End Function

    ''' <summary>Empties years of the current database: journal lines and headers, balances, chart and month locks.</summary>
    Public Sub ClearYear(ByVal ParamArray years() As Integer)
        For Each y As Integer In years
            Exec("DELETE FROM GL_JOURNAL_ITEM WHERE BOOK_YEAR = @p0", y)
            Exec("DELETE FROM GL_JOURNAL_HEADER WHERE BOOK_YEAR = @p0", y)
            Exec("DELETE FROM GL_CHART_DATA WHERE ACC_YEAR = @p0", y)
            Exec("DELETE FROM GL_CHART WHERE ACC_YEAR = @p0", y)
            Exec("DELETE FROM GL_YEARMONTH_LOCK WHERE LOCK_YEAR = @p0", y)
        Next
    End Sub

    ''' <summary>Marks a month of the current database locked (GL_LOCK_FLAG '*', as GLLOCK sets it).</summary>
    Public Sub LockMonth(ByVal year As Integer, ByVal month As Integer)
        Exec("INSERT INTO GL_YEARMONTH_LOCK (LOCK_YEAR, LOCK_MONTH, GL_LOCK_FLAG, USER_ID, UPDATE_DATE) VALUES (@p0, @p1, '*', 'T', getdate())", year, month)
    End Sub

    Public Function Scalar(ByVal sql As String, ByVal ParamArray args() As Object) As Object
        Dim table As DataTable = Query(sql, args)
        Return If(table.Rows.Count = 0, Nothing, table.Rows(0)(0))
    End Function
End Module
