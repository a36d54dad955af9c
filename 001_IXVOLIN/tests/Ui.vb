Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test bodies on one UI thread with a message loop, as the program runs its forms, and
''' answers the modal message boxes the forms show, recording their text; does what a user does
''' on a screen (type into a box, click a button, edit a grid's cell).
''' </summary>
Public Module Ui
    Private uiThread As Thread
    Private host As Control
    Private watcher As System.Windows.Forms.Timer
    Private ReadOnly seen As New HashSet(Of Form)

    ''' <summary>Texts of the message boxes shown since the last Reset.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The answer given to the next message boxes (Yes/OK when empty).</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>Called once for each other modal form that opens (a dialog a form shows).</summary>
    Public ModalHandler As Action(Of Form)

    Public Sub Reset()
        Messages.Clear()
        Answers.Clear()
        ModalHandler = Nothing
    End Sub

    Public Sub Run(ByVal action As Action)
        If uiThread Is Nothing Then Start()
        Dim err As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                      End Sub))
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>Lets the message loop run so that queued events and timers are handled.</summary>
    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>Types into a box (focusing it first, so that leaving it later runs its Leave handler).</summary>
    Public Sub Type(ByVal box As Control, ByVal text As String)
        box.Focus()
        box.Text = text
        Pump()
    End Sub

    ''' <summary>Clicks a button: the focus moves to it first, as with the mouse.</summary>
    Public Sub Click(ByVal button As IButtonControl)
        CType(button, Control).Focus()
        Pump()
        button.PerformClick()
        Pump()
    End Sub

    ''' <summary>Clicks into a grid's cell (row, the column bound to field) and starts editing it; returns
    ''' the grid's table, whose EditingControl is the cell's editor.</summary>
    Public Function EditCell(ByVal grid As Control, ByVal row As Integer, ByVal field As String) As DataGridView
        Dim table As DataGridView = Menu.AllControls(grid).OfType(Of DataGridView)().First()
        Dim column = table.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName.ToUpper() = field.ToUpper())
        table.Focus()
        table.CurrentCell = table(column.Index, row)
        table.BeginEdit(True)
        Return table
    End Function

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        uiThread = New Thread(Sub()
                                  host = New Control()
                                  host.CreateControl()
                                  Dim h = host.Handle
                                  watcher = New System.Windows.Forms.Timer With {.Interval = 40}
                                  AddHandler watcher.Tick, AddressOf Watch
                                  watcher.Start()
                                  ready.Set()
                                  Application.Run()
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne()
    End Sub

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse seen.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                seen.Add(f)
                Messages.Add(MessageText(f))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DefaultAnswer(f))
            ElseIf f.Modal AndAlso ModalHandler IsNot Nothing Then
                ' Run outside the timer's tick, so that message boxes the handler causes are answered.
                seen.Add(f)
                Dim handler As Action(Of Form) = ModalHandler
                f.BeginInvoke(New MethodInvoker(Sub() handler(f)))
            End If
        Next
    End Sub

    Private Function MessageText(ByVal f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function

    Private Function DefaultAnswer(ByVal f As Form) As DialogResult
        Dim fi = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim buttons As MessageBoxButtons = If(fi Is Nothing, MessageBoxButtons.OK, CType(fi.GetValue(f), MessageBoxButtons))
        Return If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
    End Function
End Module
