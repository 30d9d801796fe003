Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one thread with a message loop, as the running program does, and
''' answers the dialogs they open.
''' </summary>
Friend Module Ui

    Private _control As Control
    Private _answers As New Queue(Of Action(Of Form))
    Public ReadOnly DialogsShown As New List(Of String)

    Private Sub StartThread()
        ' Settings files go to a folder of this run, so no earlier run's choices are read.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "welrenia-tests-" & Guid.NewGuid().ToString("N")))
        Dim ready As New ManualResetEvent(False)
        Dim uiThread As New Thread(Sub()
                                       _control = New Control()
                                       _control.CreateControl()
                                       Dim handle As IntPtr = _control.Handle
                                       Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                       AddHandler timer.Tick, AddressOf AnswerDialog
                                       timer.Start()
                                       ready.Set()
                                       Application.Run()
                                   End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Hands the newest modal dialog to the next queued answer.</summary>
    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        If _answers.Count = 0 Then Return
        Dim newest As Form = Nothing
        For Each objForm As Form In Application.OpenForms
            If objForm.Modal AndAlso objForm.Visible Then newest = objForm
        Next
        If newest Is Nothing Then Return
        DialogsShown.Add(newest.GetType().Name & ": " & newest.Text)
        _answers.Dequeue()(newest)
    End Sub

    ''' <summary>The next modal dialog is closed with this result.</summary>
    Public Sub Answer(ByVal result As DialogResult)
        Act(Sub(dialog) dialog.DialogResult = result)
    End Sub

    ''' <summary>The next modal dialog is handed to this action, which must close it.</summary>
    Public Sub Act(ByVal action As Action(Of Form))
        _answers.Enqueue(action)
    End Sub

    ''' <summary>Drops the answers that no dialog took.</summary>
    Public Sub ForgetAnswers()
        _answers.Clear()
    End Sub

    ''' <summary>Runs the action on the forms' thread and passes on what it throws.</summary>
    Public Sub Run(ByVal action As Action)
        SyncLock _answers
            If _control Is Nothing Then StartThread()
        End SyncLock
        Dim failure As Exception = Nothing
        _control.Invoke(New MethodInvoker(Sub()
                                              Try
                                                  action()
                                              Catch ex As Exception
                                                  failure = ex
                                              End Try
                                          End Sub))
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    ''' <summary>
    ''' The program's main window, started as the application framework starts it: the trial flag
    ''' is set first, then the window is created and shown.
    ''' </summary>
    Public Function Workspace() As ZallaLor.Workspace
        Dim objWorkspace As ZallaLor.Workspace = Nothing
        Run(Sub()
                GlobalVariables.MyGlobalVariables.Trial = True
                objWorkspace = Global.My.MyProject.Forms.Workspace
                If Not objWorkspace.Visible Then objWorkspace.Show()
            End Sub)
        Return objWorkspace
    End Function

    ''' <summary>Calls one of the window's own methods that the menus and the tree call.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

End Module
