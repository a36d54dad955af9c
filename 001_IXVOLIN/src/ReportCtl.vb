' A user control that collects report parameters in a grid and then shows a Crystal Reports
' document in a viewer. InitParameterTable reads one report's parameter definitions from an XML
' resource. InitReport binds those rows to the grid, stores the report and its name, and writes
' caller-supplied defaults into them by Param_id. When the user views the report, every report
' table is pointed at the configured SQL server, and the grid rows are validated and turned into
' parameter fields, followed by any fields queued through AddHiddenParameter. InitReport must run
' before viewing or clearing, since both use the state it sets.
Imports System.Collections.Generic
Imports System.Windows.Forms

Public Class ReportCtl

    ''' <summary>
    ''' Set only by InitReport; viewing before that fails inside the Try and shows the exception
    ''' message.
    ''' </summary>
    Private ActiveReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' One row per report parameter. It is also the grid's data source, and PrepareParameter reads
    ''' each value from its Default column.
    ''' </summary>
    Private TableParameterList As DataTable = New DataTable()
    Private SelectedReport As String = ""
    ''' <summary>
    ''' Keys are Param_id values and values are the defaults to write into the Default column;
    ''' BtnClear_Click reapplies them after a reload.
    ''' </summary>
    Private DefaultValueList As Hashtable = New Hashtable()
    ''' <summary>
    ''' Holds ready-made ParameterField objects. Nothing shown clears it, so fields keep
    ''' accumulating across calls and are appended on every view.
    ''' </summary>
    Private HiddenValueList As ArrayList = New ArrayList()

    'designer variable
    Public ReportTip As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()

    'Assign list parameter from ReportParameterList resource
    Public Function InitParameterTable(ByVal ReportID As String) As DataTable
        Dim ds As DataSet = New DataSet()
        Dim ParaList() As DataRow
        Dim ParameterTable As DataTable

        ' The resource string is XML that DataSet.ReadXml loads; its first table holds the
        ' parameter rows of every report.
        Dim xmlfile As System.IO.TextReader = New System.IO.StringReader(My.Resources.Resources.ReportParameterList)
        Dim xmlreader As System.Xml.XmlReader = New System.Xml.XmlTextReader(xmlfile)

        'DSReportParameter
        ds.ReadXml(xmlreader)

        'select data to table
        ParaList = ds.Tables(0).Select("report_id = '" + ReportID + "'", "param_no")
        ParameterTable = New DataTable()
        ' Clone copies only the schema, so the returned table has the same columns but just the
        ' rows whose report_id matched, in param_no order. An unknown ID gives an empty table that
        ' still has those columns.
        ParameterTable = ds.Tables(0).Clone()

        For Each r As DataRow In ParaList
            ParameterTable.ImportRow(r)
        Next

        Return ParameterTable
    End Function

    'Assign other object and gridview
    Public Sub InitReport(ByVal ParameterTable As DataTable, ByVal Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal ReportName As String, ByVal DefaultValue_List As Hashtable)
        TableParameterList = ParameterTable
        GridParameter.DataSource = TableParameterList
        ActiveReport = Report
        SelectedReport = ReportName
        DefaultValueList = DefaultValue_List

        'Change default
        Call LoadDefaultValue()

        'PictipforRepor
        PicTip.SuperTip = ReportTip
    End Sub

    Private Sub LoadDefaultValue()
        'Assign Column key
        Dim pk(0) As DataColumn
        ' Rows.Find needs a primary key, so Param_id values must be unique.
        pk(0) = TableParameterList.Columns("Param_id")
        TableParameterList.PrimaryKey = pk

        'Assign new Value
        For Each DefaultEntry As DictionaryEntry In DefaultValueList
            ' Each key must match a Param_id row, because Find returns Nothing when no row
            ' matches.
            TableParameterList.Rows.Find(DefaultEntry.Key).Item("Default") = DefaultEntry.Value
        Next
    End Sub

    Public Sub AddHiddenParameter(ByVal ParaName As String, ByVal Value As String)
        ' Declared As Object, so the properties below are set through late binding.
        Dim p As Object = New CrystalDecisions.Shared.ParameterField()
        p.ParameterFieldName = ParaName

        Dim v As Object = New CrystalDecisions.Shared.ParameterDiscreteValue()
        v.Value = Value

        p.CurrentValues.Add(v)
        HiddenValueList.Add(p)
    End Sub

    Private Function PrepareParameter(ByRef ReturnMsg As String) As CrystalDecisions.Shared.ParameterFields
        Dim i As Integer

        Dim dInvNo, dMatNoFrom, dMatNoTo As String
        Dim CalPattern, ParameterID, DefaultValue, newValue As String
        ' The arrays hold indices 0 to 20, so at most 21 parameter rows fit.
        Dim prf(20) As CrystalDecisions.Shared.ParameterField
        Dim prv(20) As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim ParameterFields As CrystalDecisions.Shared.ParameterFields =
          New CrystalDecisions.Shared.ParameterFields()
        Dim ProcessingID As Integer = 0

        For i = 0 To TableParameterList.Rows.Count - 1
            'Create New Parameter
            ParameterID = TableParameterList.Rows(i).Item("Param_id").ToString
            DefaultValue = TableParameterList.Rows(i).Item("Default").ToString
            CalPattern = TableParameterList.Rows(i).Item("Cal_Pattern").ToString
            newValue = DefaultValue

            prf(i) = New CrystalDecisions.Shared.ParameterField
            prf(i).ParameterFieldName = ParameterID
            prv(i) = New CrystalDecisions.Shared.ParameterDiscreteValue

            'Validate
            If TableParameterList.Rows(i).Item("Require_Valid").ToString = "1" And DefaultValue.Trim = "" Then
                ' Returning Nothing with a message makes the caller stop before it touches the
                ' viewer.
                ReturnMsg = " Require Field : " + TableParameterList.Rows(i).Item("Param_Name").ToString
                Return Nothing
            ElseIf CalPattern = "Date" Or CalPattern = "BDate" Or CalPattern = "EDate" Then  ' Checking Date Format
                Try
                    ' Date patterns expect ddMMyyyy with exactly eight characters, which becomes
                    ' yyyy-MM-dd. Only digit groups are checked, not whether the day or month
                    ' exists.
                    If DefaultValue.Length <> 8 Then
                        ReturnMsg = "กรุณากรอกข้อมูลในรูปแบบวันที่"
                        Return Nothing
                    End If
                    If Not (IsNumeric(DefaultValue.Substring(0, 2)) And IsNumeric(DefaultValue.Substring(2, 2)) And IsNumeric(DefaultValue.Substring(4, 4))) Then
                        ReturnMsg = "กรุณากรอกข้อมูลในรูปแบบวันที่"
                        Return Nothing
                    Else
                        newValue = DefaultValue.Substring(4, 4) + "-" + DefaultValue.Substring(2, 2) + "-" + DefaultValue.Substring(0, 2)
                    End If
                Catch ex As Exception
                    ReturnMsg = ex.Message
                    Return Nothing
                End Try
            ElseIf CalPattern = "AddDate" Then
                'Not Vaalidate AddDate
            ElseIf CalPattern = "Integer" Then
            ElseIf CalPattern = "Process" Then
                ProcessingID = i
            ElseIf CalPattern = "Wild" Then
                ' Leaving a Wild parameter empty sends "0" instead.
                If DefaultValue = "" Then
                    newValue = "0"
                End If
            Else

                'Validate Range or Process Range value by option
                If Not IsDBNull(TableParameterList.Rows(i).Item("Range_Valid_From")) And Not IsDBNull(TableParameterList.Rows(i).Item("Range_Valid_To")) Then
                    ' Val turns non-numeric text into 0. For example, with a range of 1 to 5 and a
                    ' value of "7", 7 > 5 sets the message. The loop still continues and the
                    ' parameter is added, and the caller refuses to view because the message is
                    ' not empty. A later out-of-range row overwrites the message.
                    If Val(DefaultValue) < Val(TableParameterList.Rows(i).Item("Range_Valid_From")) Or Val(DefaultValue) > Val(TableParameterList.Rows(i).Item("Range_Valid_To")) Then
                        ReturnMsg = "กรุณากรอกข้อมูล OPTION ให้อยู่ในช่วงที่กำหนด"
                    End If
                End If

                If ParameterID = "matNoFrom" Then
                    dMatNoFrom = DefaultValue
                ElseIf ParameterID = "matNoTo" Then
                    dMatNoTo = DefaultValue
                ElseIf ParameterID = "invNo" Then
                    dInvNo = DefaultValue
                End If
            End If

            ' newValue is the Default text unchanged, except after a date reformat or the Wild
            ' substitution.
            prv(i).Value = newValue
            prf(i).CurrentValues.Add(prv(i))
            ParameterFields.Add(prf(i))
        Next

        'Add Hidden Parameter
        If HiddenValueList.Count > 0 Then
            ' Hidden fields always come after the grid parameters.
            For Each HiddenField As CrystalDecisions.Shared.ParameterField In HiddenValueList
                ParameterFields.Add(HiddenField)
            Next
        End If

        Return ParameterFields
    End Function

    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As CrystalDecisions.Shared.ConnectionInfo, ByVal myReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myReportDocument.Database.Tables
            ' The table's log-on info is read, its connection replaced, and the result applied
            ' back to that table.
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)

            ' Tables whose name contains "proc" in any case get the database name and ".dbo." put
            ' in front of their location unless it is already there, so "X" becomes "DB.dbo.X".
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName + ".dbo.", StringComparison.OrdinalIgnoreCase) Then
                myTable.Location = myConnectionInfo.DatabaseName + ".dbo." + myTable.Location
            End If

            ' Change Server /Database 
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub

    Private Function PrepareReportConnection() As CrystalDecisions.Shared.ConnectionInfo
        ' Builds a SQL connection from the configured server, database, user and password. Each
        ' view builds a new one.
        Dim ci As CrystalDecisions.Shared.ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo()
        ci.AllowCustomConnection = True
        ci.ServerName = CFDataSource
        ci.DatabaseName = CFDatabase
        ci.UserID = CFUser
        ci.Password = CFPasswd
        ci.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
        Return ci
    End Function

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        Dim ReturnMsg As String
        Dim dParameterField As CrystalDecisions.Shared.ParameterFields
        ReturnMsg = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            'Prepare CR Setting
            SetDBLogonForReport(PrepareReportConnection(), ActiveReport)  'CR Connect ReportLogon
            ActiveReport.VerifyDatabase()
            'prepare to passing CR
            dParameterField = PrepareParameter(ReturnMsg)
            ' Any non-empty message stops the view, including a range message when a full field
            ' list was returned.
            If ReturnMsg <> "" Then
                Me.Cursor = Cursors.Default
                MsgBox(ReturnMsg)
                Return
            End If

            ' Parameter values are handed to the viewer before the report is assigned as its
            ' source.
            CrystalReportViewer1.ParameterFieldInfo = dParameterField
            CrystalReportViewer1.ReportSource = ActiveReport

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
        ' Also runs after a caught exception, so the cursor is always restored except on the early
        ' return, which resets it itself.
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.sqlconn.ConnectionString = GetSqlConnString()

    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Discards the user's grid edits by reloading definitions for the stored report name, then
        ' reapplies the stored defaults and rebinds the grid. Hidden parameters are left as they
        ' are.
        TableParameterList = New DataTable()
        TableParameterList = InitParameterTable(SelectedReport)
        Call LoadDefaultValue()
        GridParameter.DataSource = TableParameterList
    End Sub
End Class
