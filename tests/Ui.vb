Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs form code on one UI thread, as the program does, and answers the modal dialogs it opens
''' the way a user would: queued steps for the program's own dialogs, queued file names for file
''' dialogs, and OK for message boxes, whose texts are kept in Messages.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private ReadOnly Steps As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly Handled As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Files As New Queue(Of String)
    Private Ticker As System.Windows.Forms.Timer

    ''' <summary>
    ''' Runs body on the UI thread and rethrows what it throws.
    ''' </summary>
    Public Sub Run(ByVal body As Action)
        SyncLock Work
            If UiThread Is Nothing Then
                UiThread = New Thread(AddressOf Loop_) With {.IsBackground = True}
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
                ' Mono's registry saves a changed key from a timer three seconds later; a run that ends
                ' while a batch of these is pending can fail as the runtime stops the timer thread.
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Thread.Sleep(3500)
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Steps.Clear() : Messages.Clear() : Files.Clear()
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The UI thread did not finish.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Loop_()
        Ticker = New System.Windows.Forms.Timer With {.Interval = 40}
        AddHandler Ticker.Tick, AddressOf Answer
        Ticker.Start()
        For Each job As Action In Work.GetConsumingEnumerable()
            job()
        Next
    End Sub

    ''' <summary>
    ''' The next time a dialog of type T is shown, step gets it.
    ''' </summary>
    Public Sub Expect(Of T As Form)(ByVal [step] As Action(Of T))
        Steps.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) [step](CType(f, T))))
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        ' A hidden dialog may have left OpenForms; it is answered anew when it shows again.
        Handled.RemoveWhere(Function(h) Not h.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Handled.Remove(f) : Continue For
            If Handled.Contains(f) OrElse Not f.Modal Then Continue For
            Handled.Add(f)
            Dim kind As String = f.GetType().Name
            If kind = "MessageBoxForm" Then
                Messages.Add(CStr(Field(f, "msgbox_text")))
                CType(Field(f, "buttons"), Button())(0).PerformClick()
            ElseIf kind = "DialogForm" Then
                Dim dialog As Object = Field(f, "owner")
                If Files.Count > 0 Then
                    CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = Files.Dequeue()
                    CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                Else
                    CType(Field(dialog, "cancelButton"), Button).PerformClick()
                End If
            Else
                Dim i As Integer = Steps.FindIndex(Function(s) s.Key Is f.GetType())
                If i >= 0 Then
                    Dim s = Steps(i)
                    Steps.RemoveAt(i)
                    s.Value.Invoke(f)
                ElseIf TypeOf f Is ScopeControl.Frm_EULA Then
                    CType(f, ScopeControl.Frm_EULA).CheckBox1.Checked = True
                    CType(f, ScopeControl.Frm_EULA).Btn_Yes.PerformClick()
                ElseIf TypeOf f Is ScopeControl.Frm_Registration Then
                    CType(f, ScopeControl.Frm_Registration).Btn_No.PerformClick()
                Else
                    Messages.Add("Unexpected dialog " & kind)
                    f.Hide()
                End If
            End If
            ' A dialog the step hid may be shown again before the next tick.
            If Not f.Visible Then Handled.Remove(f)
        Next
    End Sub

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType()
        Do
            Dim fi As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If fi IsNot Nothing Then Return fi.GetValue(target)
            t = t.BaseType
        Loop While t IsNot Nothing
        Throw New MissingFieldException(target.GetType().Name, name)
    End Function

    ''' <summary>
    ''' Calls a Private member of the program, such as a handler that demo mode locks.
    ''' </summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    Public Sub Handler(ByVal target As Object, ByVal name As String)
        CallPrivate(target, name, target, EventArgs.Empty)
        Settle()
    End Sub

    ''' <summary>
    ''' Starts the program's main window as the start command does, with an empty settings store
    ''' when fresh is set; the EULA is accepted and demo mode is taken unless a step says otherwise.
    ''' </summary>
    Public Function Start(Optional ByVal fresh As Boolean = True) As ScopeControl.Form1
        If fresh Then
            Try
                DeleteSetting("ScopeComm")
            Catch ex As ArgumentException
            End Try
        End If
        ' A start is a new process for the program: its shared instrument and state begin anew.
        ScopeControl.Form1.mytvc = New TVCLib.Tvc()
        ScopeControl.Form1.ManCalib1 = False : ScopeControl.Form1.ManCalib2 = False : ScopeControl.Form1.SlowDown = False
        ScopeControl.Form1.XscaleMethod = 0 : ScopeControl.Form1.WfmCmd = 0
        ScopeControl.Form1.PM.Ready = False : ScopeControl.Form1.PM.Running = False
        Dim main As New ScopeControl.Form1()
        main.Show()
        Settle()
        Return main
    End Function

    ''' <summary>
    ''' Lets the message loop run dry, as it does between a user's actions: pending messages are
    ''' handled and the loop's Idle event is raised.
    ''' </summary>
    Public Sub Settle()
        Application.DoEvents()
        Application.RaiseIdle(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Closes the window as Exit does and answers the demo message.
    ''' </summary>
    Public Sub Finish(ByVal main As ScopeControl.Form1)
        main.Close()
        Application.DoEvents()
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Runs action on the UI thread once, after the given time, from whatever loop is pumping
    ''' then (a modal dialog, or a job's own DoEvents loop).
    ''' </summary>
    Public Sub Later(ByVal milliseconds As Integer, ByVal action As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = milliseconds}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               t.Dispose()
                               action()
                           End Sub
        t.Start()
    End Sub

    Public Function TempDir() As String
        Dim d As String = IO.Path.Combine(IO.Path.GetTempPath(), "scopecomm" & Guid.NewGuid().ToString("N").Substring(0, 8))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function
End Module
