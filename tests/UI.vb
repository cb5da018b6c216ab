Imports System.Reflection
Imports System.Threading

' Drives the program's windows for the tests: every test body runs on one UI thread, and the
' dialogs and message boxes that a job opens are answered by steps, so a test never waits on one.
Friend Module UI
    Private host As Form
    ' What a step, or an event handler of the program, threw while the steps ran.
    Private thrown As Exception

    ' Runs the body on the UI thread that all tests share, and rethrows what it throws.
    Sub Run(body As Action)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    AddHandler Application.ThreadException, Sub(s, e) thrown = If(thrown, e.Exception)
                                    host = New Form With {.ShowInTaskbar = False, .Opacity = 0}
                                    AddHandler host.Load, Sub() ready.Set()
                                    Application.Run(host)
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
        End If
        Dim failure As Exception = Nothing
        ' BeginInvoke, since Mono's Invoke may run the body on the calling thread.
        host.EndInvoke(host.BeginInvoke(Sub()
                        ' As the application framework does, so that background work reports back
                        ' here (Mono drops the context when a nested modal loop ends).
                        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                        Try
                            body()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' One step: when a window of type T is the topmost (and ready, if that is given), act on it.
    Function [Step](Of T As Form)(act As Action(Of T), Optional ready As Func(Of T, Boolean) = Nothing) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is T Then Return False
                   If ready IsNot Nothing AndAlso Not ready(CType(f, T)) Then Return False
                   f.BeginInvoke(Sub()
                                     Try
                                         act(CType(f, T))
                                     Catch ex As Exception
                                         thrown = If(thrown, ex)
                                     End Try
                                 End Sub)
                   Return True
               End Function
    End Function

    ' A step that answers the topmost message box and keeps its text.
    Function Box(answer As DialogResult, Optional texts As List(Of String) = Nothing) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.GetType().Name <> "MessageBoxForm" Then Return False
                   If texts IsNot Nothing Then texts.Add(BoxText(f))
                   f.DialogResult = answer
                   Return True
               End Function
    End Function

    ' Runs the action while the steps act, in order, on the windows it opens. Fails when a step
    ' is not reached, closing what is left open; an unexpected message box fails with its text.
    Sub Drive(action As Action, ParamArray steps() As Func(Of Form, Boolean))
        Dim pending As New Queue(Of Func(Of Form, Boolean))(steps)
        Dim problem As String = Nothing
        thrown = Nothing
        Dim answered As New HashSet(Of Form)
        Dim deadline = Date.Now.AddSeconds(30)
        Dim timer As New Windows.Forms.Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f IsNot host)
                                   If top Is Nothing OrElse answered.Contains(top) Then Return
                                   Dim isBox = top.GetType().Name = "MessageBoxForm"
                                   If pending.Count > 0 AndAlso Date.Now < deadline AndAlso thrown Is Nothing AndAlso pending.Peek()(top) Then
                                       pending.Dequeue()
                                       If isBox Then answered.Add(top)
                                   ElseIf isBox Then
                                       problem = If(problem, "Unexpected message: " & BoxText(top))
                                       answered.Add(top)
                                       top.DialogResult = DialogResult.Cancel
                                   ElseIf thrown IsNot Nothing AndAlso top.Modal Then
                                       top.Close()
                                   ElseIf Date.Now >= deadline AndAlso top.Modal Then
                                       problem = If(problem, "Step not reached on " & top.Name & " (open: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name & If(f.Visible, "+", "-"))) & ")")
                                       top.Close()
                                   End If
                               End Sub
        timer.Start()
        Try
            action()
            While pending.Count > 0 AndAlso Date.Now < deadline AndAlso thrown Is Nothing
                Application.DoEvents()
                Thread.Sleep(20)
            End While
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        If thrown IsNot Nothing Then Throw New Exception(thrown.Message, thrown)
        If problem Is Nothing AndAlso pending.Count > 0 Then problem = pending.Count & " step(s) not reached"
        If problem IsNot Nothing Then Throw New Exception(problem)
    End Sub

    Private Function BoxText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    Private ReadOnly shown As New Dictionary(Of Form, Date), active As New HashSet(Of Form)

    ' A form that sets itself up in Activated is ready after that: Watch it before it opens, then
    ' give Activated as the step's ready condition. Mono sometimes raises no Activated for a dialog
    ' shown again (it still counts it as active), so after 2 s the event is raised as activation would.
    Sub Watch(f As Form)
        If shown.ContainsKey(f) Then Return
        shown(f) = Date.Now
        AddHandler f.Activated, Sub() active.Add(f)
        AddHandler f.VisibleChanged, Sub()
                                         shown(f) = Date.Now
                                         If Not f.Visible Then active.Remove(f)
                                     End Sub
    End Sub

    Function Activated(f As Form) As Boolean
        If Not active.Contains(f) AndAlso Date.Now > shown(f).AddSeconds(2) Then
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        End If
        Return active.Contains(f)
    End Function
End Module
