''' <summary>
''' Test helper: runs the program's forms on one UI thread, as the running program does, and
''' answers its modal message boxes and file dialogs.
''' </summary>
Friend Module Ui
    Private UiThread As Thread
    Private Anchor As Form
    Private WithEvents Answerer As System.Windows.Forms.Timer
    ''' <summary>Texts of the message boxes shown since the last Clear, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>Button captions to press, in order; "OK" (or "Yes") when the queue is empty.</summary>
    Public Answers As New Queue(Of String)
    ''' <summary>Path typed into the next file dialog.</summary>
    Public NextFile As String
    Private ReadOnly Lock As New Object

    ''' <summary>Runs work on the UI thread and waits for it.</summary>
    Public Sub Run(ByVal work As Action)
        Start()
        Dim failure As Exception = Nothing
        Anchor.Invoke(Sub()
                          Try
                              work()
                          Catch ex As Exception
                              failure = ex
                          End Try
                      End Sub)
        If failure IsNot Nothing Then Throw New Exception("on the UI thread", failure)
    End Sub

    Public Function Read(Of T)(ByVal work As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = work())
        Return result
    End Function

    ''' <summary>Starts work on the UI thread without waiting (for calls that show a modal box).</summary>
    Public Sub Post(ByVal work As Action)
        Start()
        Anchor.BeginInvoke(work)
    End Sub

    ''' <summary>Waits until cond holds on the UI thread, pumping it meanwhile.</summary>
    Public Sub WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While Not Read(cond)
            If DateTime.Now > limit Then Throw New TimeoutException("condition not reached; messages: " & String.Join(" | ", Snapshot()))
            Thread.Sleep(50)
        End While
    End Sub

    Public Function Snapshot() As String()
        SyncLock Lock
            Return Messages.ToArray()
        End SyncLock
    End Function

    Public Sub Clear()
        SyncLock Lock
            Messages.Clear()
            Answers.Clear()
        End SyncLock
    End Sub

    Public Sub Answer(ByVal ParamArray captions() As String)
        SyncLock Lock
            For Each c In captions
                Answers.Enqueue(c)
            Next
        End SyncLock
    End Sub

    ''' <summary>Waits until a message containing text has been shown.</summary>
    Public Sub WaitMessage(ByVal text As String, Optional ByVal seconds As Integer = 20)
        WaitFor(Function() Snapshot().Any(Function(m) m.Contains(text)), seconds)
    End Sub

    Private Sub Start()
        SyncLock Lock
            If UiThread IsNot Nothing Then Return
            Dim ready As New ManualResetEvent(False)
            Dim failure As Exception = Nothing
            UiThread = New Thread(Sub()
                                      Try
                                          Anchor = New Form With {.ShowInTaskbar = False, .Opacity = 0}
                                          Dim h = Anchor.Handle
                                          Answerer = New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                      Catch ex As Exception
                                          failure = ex
                                      End Try
                                      ready.Set()
                                      If failure Is Nothing Then Application.Run()
                                  End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
            ready.WaitOne()
            ' A UI thread that cannot start (no display) fails the test instead of hanging it.
            If failure IsNot Nothing Then Throw New Exception("the UI thread did not start", failure)
        End SyncLock
    End Sub

    ''' <summary>Answers open message boxes and file dialogs; runs inside their modal loops too.</summary>
    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        Answered.RemoveWhere(Function(x) Not x.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            ' Clicks are posted, so that a box or dialog the click opens runs its modal loop
            ' outside this tick; a form is answered once each time it is shown.
            If Answered.Contains(f) Then Continue For
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Dim text = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                    Dim caption As String = Nothing
                    SyncLock Lock
                        Messages.Add(text)
                        If Answers.Count > 0 Then caption = Answers.Dequeue()
                    End SyncLock
                    Dim buttons = AllControls(f).OfType(Of Button)().ToList()
                    Dim pick = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = If(caption, "OK"))
                    If pick Is Nothing And caption Is Nothing Then pick = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                    If pick Is Nothing Then pick = buttons.First()
                    Click(f, pick)
                Case "DialogForm"
                    ' Mono's common dialogs run in CommonDialog's DialogForm. Those without a file
                    ' name box, such as Print, get OK; the file name box is the upper of the two
                    ' plain combo boxes.
                    If Not AllControls(f).Any(Function(c) c.Text = "File name:") Then
                        Click(f, AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK"))
                        Continue For
                    End If
                    Dim path = NextFile
                    NextFile = Nothing
                    Dim box = AllControls(f).OfType(Of ComboBox)().Where(Function(b) b.GetType() Is GetType(ComboBox)).OrderBy(Function(b) b.Top).First()
                    Dim accept = AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open" Or b.Text.Replace("&", "") = "Save" Or b.Text.Replace("&", "") = "Cancel" And path Is Nothing)
                    If path IsNot Nothing Then box.Text = path
                    Click(f, accept)
            End Select
        Next
    End Sub

    Private ReadOnly Answered As New HashSet(Of Form)

    Private Sub Click(ByVal f As Form, ByVal b As Button)
        Answered.Add(f)
        f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
    End Sub

    Private Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Public ReadOnly Property Forms As Global.EVVIZO.My.MyProject.MyForms
        Get
            Return Global.EVVIZO.My.MyProject.Forms
        End Get
    End Property
End Module
