''' <summary>
''' Runs each test body on one long-lived UI thread, where the program's default form instances
''' and module state live, and answers the modal boxes the screens raise while a body runs.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Worker As Thread
    Private ReadOnly Replies As New Queue(Of Object)
    Private Answering As Boolean
    ''' <summary>The text of each message box answered, in order.</summary>
    Public ReadOnly Said As New List(Of String)

    Public Sub Run(ByVal Body As Action)
        SyncLock Work
            If Worker Is Nothing Then
                Worker = New Thread(AddressOf Serve) With {.IsBackground = True}
                Worker.SetApartmentState(ApartmentState.STA)
                Worker.Start()
            End If
        End SyncLock
        Dim Failure As Exception = Nothing
        Using Done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             Replies.Clear()
                             Said.Clear()
                             Body()
                         Catch ex As Exception
                             Failure = ex
                         End Try
                         Done.Set()
                     End Sub)
            Done.Wait()
        End Using
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    Private Sub Serve()
        ' An exception in a screen's event fails the test that caused it, rather than waiting in a dialog.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim Poll As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler Poll.Tick, AddressOf Answer
        Poll.Start()
        For Each Job In Work.GetConsumingEnumerable()
            Job()
        Next
    End Sub

    ''' <summary>
    ''' Queues answers for the modal boxes to come: a button's caption for a message box, the text to
    ''' type into an input box, or an action for any other modal form.
    ''' </summary>
    Public Sub Reply(ByVal ParamArray Answers() As Object)
        For Each Item In Answers
            Replies.Enqueue(Item)
        Next
    End Sub

    ''' <summary>Raises a control's protected On... event method, as a key, click or focus change would.</summary>
    Public Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    ''' <summary>Runs a body under a day-first culture, as on a British machine.</summary>
    Public Sub DayFirst(ByVal Body As Action)
        Dim Culture = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Body()
        Finally
            Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    ''' <summary>Opens the login screen, types the password and presses OK, as at the program's start.</summary>
    Public Function Login(ByVal Password As String) As LoginForm
        gUser = ""
        gRemVeh = False
        dbMaster.Close()
        Dim Screen As New LoginForm
        Screen.Show()
        Screen.txtPass.Text = Password
        Screen.OK.PerformClick()
        Return Screen
    End Function

    ''' <summary>Lets the shown forms handle their events for a while.</summary>
    Public Sub Pump(Optional ByVal Milliseconds As Integer = 300)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < Until
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        If Answering Then Exit Sub
        Answering = True
        Try
            For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not Dialog.Modal OrElse Not Dialog.Visible Then Continue For
                Dim Next_ As Object = If(Replies.Count > 0, Replies.Peek, Nothing)
                Dim Message As Object = Dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Dialog)
                Dim Input As TextBox = If(Dialog.GetType Is GetType(Form), Dialog.Controls.OfType(Of TextBox).FirstOrDefault, Nothing)
                If Message IsNot Nothing Then
                    Said.Add(Message.ToString)
                    Console.WriteLine(Message)
                    Click(Dialog, If(TypeOf Next_ Is String, Replies.Dequeue, "OK"), "No", "Cancel")
                ElseIf Input IsNot Nothing Then
                    Input.Text = If(TypeOf Next_ Is String, Replies.Dequeue, "")
                    Click(Dialog, "OK")
                ElseIf TypeOf Next_ Is Action(Of Form) Then
                    CType(Replies.Dequeue, Action(Of Form))(Dialog)
                End If
            Next
        Finally
            Answering = False
        End Try
    End Sub

    Private Sub Click(ByVal Dialog As Form, ByVal ParamArray Captions() As String)
        For Each Caption In Captions
            For Each Button In Dialog.Controls.OfType(Of Button)
                If Button.Text.Replace("&", "") = Caption Then
                    Button.PerformClick()
                    Exit Sub
                End If
            Next
        Next
    End Sub
End Module
