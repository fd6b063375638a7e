Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' forms on one UI thread, as the program has one (My.Application is one per
''' thread), with the stand-ins of stubs/ first on PATH.
''' </summary>
Friend Module Ui
    Public ReadOnly Stubs As String = FindStubs()
    Public ReadOnly CallsLog As String = IO.Path.Combine(Stubs, "calls.log")
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function FindStubs() As String
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(folder, "stubs"))
            folder = IO.Path.GetDirectoryName(folder.TrimEnd("/"c))
        Loop
        Dim path As String = IO.Path.Combine(folder, "stubs")
        ' /sbin/shutdown is real here: the stand-ins must come first, whatever the caller's PATH.
        Environment.SetEnvironmentVariable("PATH", path & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return path
    End Function

    Private Function StartUiThread() As Thread
        Dim thread As New Thread(Sub()
                                     For Each item As Action In work.GetConsumingEnumerable()
                                         item()
                                     Next
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ''' <summary>Runs body on the UI thread; what it throws fails the test.</summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure.Message, failure)
    End Sub

    ''' <summary>Pumps the UI thread's messages until the condition holds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException("waited " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Runs action inside a message loop on form, as the program's own loop runs, until the program
    ''' exits, or until done holds, when given, and the user ends the program; False when the
    ''' seconds ran out first.
    ''' </summary>
    Public Function RunLoop(ByVal form As Form, ByVal action As Action, Optional ByVal done As Func(Of Boolean) = Nothing, Optional ByVal seconds As Integer = 60) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Dim ended As Boolean = True
        Dim check As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler check.Tick, Sub()
                                   ended = Now < deadline
                                   If Not ended OrElse (done IsNot Nothing AndAlso done()) Then
                                       check.Stop()
                                       Application.Exit()
                                   End If
                               End Sub
        form.BeginInvoke(Sub()
                             check.Start()
                             action()
                         End Sub)
        Application.Run(form)
        check.Dispose()
        Return ended
    End Function

    Public Function Calls() As String
        Return If(IO.File.Exists(CallsLog), IO.File.ReadAllText(CallsLog), "")
    End Function
End Module

''' <summary>
''' Answers each modal message box or dialog that opens while it lives, from a thread of its own,
''' with the button that choose names for its text (Nothing closes it), and keeps the texts.
''' </summary>
Friend Class Answers
    Implements IDisposable
    Private ReadOnly seen As New List(Of String)
    Private ReadOnly labels As New Dictionary(Of Form, String)
    Private ReadOnly choose As Func(Of String, String)
    Private ReadOnly poll As Threading.Timer

    Public Sub New(Optional ByVal choose As Func(Of String, String) = Nothing)
        Me.choose = If(choose, Function(text As String) "OK")
        poll = New Threading.Timer(AddressOf Answer, Nothing, 300, 300)
    End Sub

    Public ReadOnly Property Texts As String()
        Get
            SyncLock seen
                Return seen.ToArray()
            End SyncLock
        End Get
    End Property

    ''' <summary>Clicks at each poll until the form closes: a dialog may show before it takes clicks.</summary>
    Private Sub Answer(ByVal state As Object)
        SyncLock seen
            Dim forms As Form() = {}
            Try
                forms = Application.OpenForms.Cast(Of Form).ToArray()
            Catch ex As InvalidOperationException
            End Try
            For Each gone As Form In labels.Keys.Where(Function(form) Not form.Visible OrElse Not forms.Contains(form)).ToArray()
                labels.Remove(gone)
            Next
            For Each form As Form In forms
                If Not form.Modal OrElse Not form.Visible Then Continue For
                If Not labels.ContainsKey(form) Then
                    Dim message As FieldInfo = form.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    Dim text As String = If(message Is Nothing, form.Text, CStr(message.GetValue(form)))
                    seen.Add(text)
                    labels(form) = choose(text)
                End If
                Dim label As String = labels(form)
                Try
                    form.BeginInvoke(Sub() Click(form, label))
                Catch ex As InvalidOperationException
                End Try
            Next
        End SyncLock
    End Sub

    Private Shared Sub Click(ByVal form As Form, ByVal label As String)
        Dim button As Button = Nothing
        Dim search As New Queue(Of Control)({form})
        Do While search.Count > 0 AndAlso label IsNot Nothing
            For Each child As Control In search.Dequeue().Controls
                If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = label Then button = child
                search.Enqueue(child)
            Next
        Loop
        If button Is Nothing Then form.Close() Else button.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        poll.Dispose()
    End Sub
End Class
