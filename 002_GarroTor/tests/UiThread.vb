Imports System.Runtime.ExceptionServices
Imports System.Threading

' The forms are the programs' default instances, shared by every test, so the tests take turns.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' forms on one thread of their own, as a program runs its forms on one thread,
''' and pumps that thread's messages while a test waits for a timer or a worker.
''' </summary>
Public Module UiThread
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each job As Action In work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs body on the forms' thread and waits for it; what it throws fails the test.
    ''' </summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("The forms' thread is still busy.")
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Answers the next message box that the forms' thread shows, as a user would; the function
    ''' returned gives its text once it is answered.
    ''' </summary>
    Public Function AnswerMessageBox(ByVal answer As DialogResult) As Func(Of String)
        Dim text As String = Nothing
        Dim watch As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                   If box Is Nothing Then Return
                                   watch.Dispose()
                                   ' Mono's message box keeps its text in this field.
                                   text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                   box.DialogResult = answer
                               End Sub
        watch.Start()
        Return Function() text
    End Function

    ''' <summary>
    ''' Pumps messages until condition holds or the seconds pass, and returns condition.
    ''' </summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return condition()
    End Function
End Module
