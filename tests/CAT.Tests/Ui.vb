Imports System.Threading
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's WinForms code on one UI thread, as the program does, and answers its modal
''' dialogs the way a user would: message boxes with the queued answers (OK by default), other
''' dialogs with the handler queued for their type (closed unanswered when none is queued).
''' </summary>
Public Module Ui
    ''' <summary>
    ''' Holds every message box as "title: text" and every unhandled dialog as "Dialog: title", in
    ''' order, until Reset.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Message boxes take answers in first-in, first-out order; when the queue is empty they get
    ''' OK.
    ''' </summary>
    Private ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>
    ''' A list rather than a dictionary, so several handlers can be queued for one type and used in
    ''' the order added, once each.
    ''' </summary>
    Private ReadOnly Handlers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    ''' <summary>
    ''' Forms already answered, so the 100 ms timer does not answer a form twice while it is still
    ''' open.
    ''' </summary>
    Private ReadOnly Seen As New HashSet(Of Form)
    ''' <summary>
    ''' The control whose handle belongs to the UI thread; Invoke through it runs work on that
    ''' thread. It is Nothing until the first Run.
    ''' </summary>
    Private host As Control

    ''' <summary>
    ''' Blocks until the work has run on the UI thread. An exception is caught there and rethrown to
    ''' the caller, with the UI-side stack trace in the message.
    ''' </summary>
    Public Sub Run(ByVal work As Action)
        If host Is Nothing Then StartUiThread()
        Dim failure As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              work()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub))
        If failure IsNot Nothing Then Throw New Exception("UI work failed: " & failure.ToString(), failure)
    End Sub

    Public Function Run(Of T)(ByVal work As Func(Of T)) As T
        Dim result As T
        ' Run blocks until the lambda has finished, so result is set before it is returned.
        Run(Sub() result = work())
        Return result
    End Function

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal display As IntPtr) As Integer

    Private Sub StartUiThread()
        ' WinForms opens the display once per process; wait until the X server takes connections.
        For attempt As Integer = 1 To 50
            Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
            If display <> IntPtr.Zero Then
                XCloseDisplay(display)
                Exit For
            End If
            Threading.Thread.Sleep(200)
        Next
        ' Set once host has a handle and the timer is running, so callers can Invoke right away.
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                     host = New Control()
                                     host.CreateControl()
                                     ' Reading Handle forces the window handle to be created on
                                     ' this thread, and Invoke needs that handle.
                                     Dim h As IntPtr = host.Handle
                                     ' A WinForms timer ticks on this thread's message loop,
                                     ' including the nested loop of a modal dialog. Dialogs are
                                     ' therefore answered while ShowDialog blocks the code that
                                     ' opened them.
                                     Dim pump As New Windows.Forms.Timer With {.Interval = 100}
                                     AddHandler pump.Tick, AddressOf AnswerDialogs
                                     pump.Start()
                                     ready.Set()
                                     ' Runs without a main form and pumps messages until
                                     ' ExitThread.
                                     Application.Run()
                                 End Sub)
        ' WinForms needs an STA thread. As a background thread it does not keep the process alive.
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
        ' At the end of the run the forms are closed and the loop ends, before the runner exits.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                            host.Invoke(New MethodInvoker(Sub()
                                                                                              For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                                                                  f.Dispose()
                                                                                              Next
                                                                                              Application.ExitThread()
                                                                                          End Sub))
                                                            ' Waits at most five seconds for the loop to end.
                                                            thread.Join(5000)
                                                        End Sub
    End Sub

    Public Sub Answer(ByVal ParamArray results() As DialogResult)
        For Each r As DialogResult In results
            Answers.Enqueue(r)
        Next
    End Sub

    Public Sub OnDialog(Of T As Form)(ByVal handler As Action(Of T))
        ' The handler is wrapped to take any Form and cast it back to T. Matching is by exact
        ' type, not by base class.
        Handlers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) handler(CType(f, T))))
    End Sub

    ''' <summary>
    ''' Clears what one test queued and saw; Seen and the UI thread stay.
    ''' </summary>
    Public Sub Reset()
        Messages.Clear()
        Answers.Clear()
        Handlers.Clear()
    End Sub

    Public Function LastMessage() As String
        ' Returns an empty string when nothing has been shown.
        Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
    End Function

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' A modal form that was closed may be shown again (a default instance), and is answered again.
        Seen.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Seen.Contains(f) Then Continue For
            Seen.Add(f)
            ' Message boxes are recognized by a private instance field named msgbox_text, which
            ' holds their text. Any other form is treated as a dialog.
            Dim textField As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If textField IsNot Nothing Then
                Messages.Add(f.Text & ": " & CStr(textField.GetValue(f)))
                ' Setting DialogResult on a modal form closes it, and ShowDialog returns that
                ' value.
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                Continue For
            End If
            Dim index As Integer = Handlers.FindIndex(Function(h) h.Key Is f.GetType())
            If index < 0 Then
                Messages.Add("Dialog: " & f.Text)
                ' A modal form closed without a DialogResult makes ShowDialog return Cancel.
                f.Close()
            Else
                Dim handler As Action(Of Form) = Handlers(index).Value
                ' Removed before it runs, so each queued handler is used only once.
                Handlers.RemoveAt(index)
                ' Run after this tick, so that a dialog that the handler opens is answered too.
                host.BeginInvoke(New MethodInvoker(Sub() handler(f)))
            End If
        Next
    End Sub

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        ' Searches all descendants and returns the first match; the CType fails if that control is
        ' not a T.
        Dim found() As Control = parent.Controls.Find(name, True)
        If found.Length = 0 Then Throw New Exception("No control " & name & " in " & parent.Name)
        Return CType(found(0), T)
    End Function

    Public Sub Type(ByVal parent As Control, ByVal name As String, ByVal text As String)
        Find(Of Control)(parent, name).Text = text
    End Sub

    Public Sub Click(ByVal parent As Control, ByVal name As String)
        Find(Of Button)(parent, name).PerformClick()
    End Sub
End Module

Public Module Grids
    ''' <summary>Clicks a grid row's cell as a user does: it becomes current and CellClick is raised.</summary>
    Public Sub ClickRow(ByVal grid As DataGridView, ByVal column As String, ByVal value As String)
        For Each row As DataGridViewRow In grid.Rows
            ' Appending "" turns a null cell into an empty string, so such a cell matches a value
            ' of "". Only the first matching row is clicked.
            If CStr(row.Cells(column).Value & "") = value Then
                ' The cell is made current first, as a real click would, before the protected
                ' OnCellClick is invoked by reflection.
                grid.CurrentCell = row.Cells(column)
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Invoke(grid, {New DataGridViewCellEventArgs(row.Cells(column).ColumnIndex, row.Index)})
                Return
            End If
        Next
        Throw New Exception("No row with " & column & " = " & value)
    End Sub

    Public Function Column(ByVal grid As DataGridView, ByVal name As String) As List(Of String)
        ' Returns the named column's values as strings, in row order, with nulls as empty strings.
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(name).Value & "")).ToList()
    End Function
End Module
