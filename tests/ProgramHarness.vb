Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Xunit.Abstractions

<Assembly: TestCollectionOrderer("MSAnalyzer2014.Tests.ByName", "MSAnalyzer2014.Tests")>

''' <summary>
''' Runs every test body on one long-lived UI thread with its own message loop, where the program
''' is started once, as it starts itself (MDIParent1.Show through My.Forms), so the forms, which
''' My.Forms keeps per thread, persist from test to test. A timer answers the modal dialogs.
''' </summary>
Friend Module ProgramHarness
    Private UiThread As Thread, Pump As Control, Stuck As Boolean
    Private ReadOnly Answers As New Queue(Of String())
    Private ReadOnly Seen As New HashSet(Of Form)
    ''' <summary>The dialogs answered in this test, each as "caption: text".</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Exceptions that the program's event handlers let out in this test.</summary>
    Public ReadOnly Errors As New List(Of Exception)

    ''' <summary>The program's default form instances (My.Forms of its UI thread).</summary>
    Public ReadOnly Property F As MS_Analyzer_2014.My.MyProject.MyForms
        Get
            Return MS_Analyzer_2014.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs body on the UI thread, once the program has started, its Timer1 has loaded the elements
    ''' and Form1's Timer1 has sorted the selected ones; fails on an exception, on an error of the
    ''' program's handlers or on an answer left unused.
    ''' </summary>
    Public Sub UI(body As Action, Optional seconds As Integer = 120)
        SyncLock Answers
            If Stuck Then Throw New InvalidOperationException("the UI thread is stuck in an earlier test")
            If UiThread Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                UiThread = New Thread(Sub()
                                          AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                                          Pump = New Control : Pump.CreateControl()
                                          Dim t As New Windows.Forms.Timer With {.Interval = 100}
                                          AddHandler t.Tick, AddressOf Tick
                                          t.Start() : ready.Set()
                                          Application.Run()
                                      End Sub) With {.IsBackground = True}
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start() : ready.WaitOne()
            End If
        End SyncLock
        Dim err As ExceptionDispatchInfo = Nothing
        Dim run = Pump.BeginInvoke(Sub()
                                       Try
                                           Answers.Clear() : Messages.Clear() : Errors.Clear()
                                           If Not F.MDIParent1.Visible Then
                                               ' Slow as on a busy machine (#34): Form11, shown after Form1, loads in 1 s.
                                               AddHandler F.Form11.Load, Sub() Thread.Sleep(1000)
                                               F.MDIParent1.Show()
                                           End If
                                           WaitFor(Function() ElSymb(6) = "C" AndAlso Not F.Form1.Timer1.Enabled)
                                           body()
                                           If Errors.Count > 0 Then Throw New AggregateException(Errors)
                                           If Answers.Count > 0 Then Throw New InvalidOperationException("no dialog took the answer " & Answers.Peek()(0))
                                       Catch ex As Exception
                                           err = ExceptionDispatchInfo.Capture(ex)
                                       End Try
                                   End Sub)
        If Not run.AsyncWaitHandle.WaitOne(seconds * 1000) Then
            ' Mono's runner would wait for the stuck thread for ever when it unloads the tests.
            Stuck = True : AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Environment.Exit(1)
            Throw New TimeoutException("test body still running after " & seconds & " s")
        End If
        If err IsNot Nothing Then err.Throw()
    End Sub

    ''' <summary>Pumps messages until cond holds.</summary>
    Public Sub WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 20000)
        Dim t0 = Environment.TickCount
        Do Until cond()
            If Environment.TickCount - t0 > ms Then Throw New TimeoutException("still false after " & ms & " ms; dialogs: " &
                String.Join(" | ", Messages) & "; errors: " & String.Join(" | ", Errors.Select(Function(x) x.ToString())))
            Application.DoEvents() : Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Queues the answer to the next modal dialog: typed goes into its text box (InputBox) or file
    ''' name box (file dialogs), then its button with that text ("OK", "Yes", "Open", "Save"...) is
    ''' clicked. A dialog with no answer queued gets "Cancel".
    ''' </summary>
    Public Sub Answer(button As String, Optional typed As String = Nothing)
        Answers.Enqueue({button, typed})
    End Sub

    ''' <summary>Raises the Click event of a control or menu item, as a click by the user would.</summary>
    Public Sub Click(c As Object)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Calls a control's protected On... method, e.g. Raise(box, "OnMouseMove", args).</summary>
    Public Sub Raise(c As Object, method As String, e As EventArgs)
        Try
            c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>
    ''' Fails when a text cell or a column header of g would not show its whole text under Mono,
    ''' which draws a cell's lines only when they fit in its height less 5 px of borders and
    ''' padding, and cuts the text with "..." when it is wider than the column less its divider.
    ''' </summary>
    Public Sub AssertReadable(g As DataGridView)
        Dim texts = g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) (Cell:=CType(c.HeaderCell, DataGridViewCell), Text:=c.HeaderText, Height:=g.ColumnHeadersHeight)).Concat(
            g.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Where(Function(c) TypeOf c.Value Is String).
                Select(Function(c) (Cell:=c, Text:=CStr(c.Value), Height:=c.OwningRow.Height)))
        For Each t In texts
            Dim need = TextRenderer.MeasureText(t.Text, t.Cell.InheritedStyle.Font), col = g.Columns(t.Cell.ColumnIndex)
            Assert.True(t.Height - 5 >= need.Height AndAlso col.Width - col.DividerWidth >= need.Width,
                        g.Name & " " & t.Text & ": " & need.ToString() & " in " & col.Width - col.DividerWidth & " x " & t.Height - 5)
        Next
    End Sub

    Private Function Field(o As Object, name As String) As Object
        Dim t = o?.GetType()
        Do While t IsNot Nothing
            Dim fi = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If fi IsNot Nothing Then Return fi.GetValue(o)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Private Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each k As Control In c.Controls
            Yield k
            For Each g In All(k) : Yield g : Next
        Next
    End Function

    ' Mono shows MsgBox as a MessageBoxForm (text in msgbox_text), InputBox as a form with a
    ' TextBox, and a file dialog as a form, kept for its next showing, whose owner (the FileDialog)
    ' has a fileNameComboBox. The last modal form shown is answered, once per showing.
    Private Sub Tick(s As Object, e As EventArgs)
        Dim w = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not Seen.Contains(x))
        If w Is Nothing Then Return
        Seen.Add(w) : AddHandler w.VisibleChanged, Sub() Seen.Remove(w)
        Dim a = If(Answers.Count > 0, Answers.Dequeue(), {"Cancel", Nothing})
        Messages.Add(w.Text & ": " & If(Field(w, "msgbox_text"), String.Join(" ", All(w).OfType(Of Label).Select(Function(l) l.Text))))
        Dim box As Control = If(Field(Field(w, "owner"), "fileNameComboBox"), All(w).OfType(Of TextBox).FirstOrDefault())
        If a(1) IsNot Nothing Then box.Text = a(1)
        Dim b = All(w).OfType(Of Button).FirstOrDefault(Function(x) x.Visible AndAlso x.Text.Replace("&", "") = a(0))
        If b IsNot Nothing Then b.PerformClick() Else Errors.Add(New Exception("no button " & a(0) & " in " & Messages.Last())) : w.Close()
    End Sub
End Module

''' <summary>Runs the test classes in the order of their collection names: a class marked
''' Collection("0 start") runs first, on the program as it started.</summary>
Public Class ByName
    Implements ITestCollectionOrderer
    Public Function OrderTestCollections(c As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return c.OrderBy(Function(x) x.DisplayName, StringComparer.Ordinal)
    End Function
End Class
