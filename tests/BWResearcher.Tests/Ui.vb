''' <summary>
''' Runs every test on one long-lived UI thread, which owns the forms, their timers, My.Forms and
''' My.Settings, as the program's own thread does.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim loopThread As New Thread(Sub()
                                         For Each item In Work.GetConsumingEnumerable()
                                             item()
                                         Next
                                     End Sub)
        loopThread.IsBackground = True
        loopThread.SetApartmentState(ApartmentState.STA)
        loopThread.Start()
        Return loopThread
    End Function

    ''' <summary>Resets My.Settings, runs the test on the UI thread and rethrows its failure.</summary>
    Sub Run(ByVal test As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             My.Settings.Reset()
                             test()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Shows a new Form1, waits for its launch fade, runs the test and disposes of the form.</summary>
    Sub WithForm(ByVal test As Action(Of Form1))
        Run(Sub()
                Using form As New Form1
                    form.Show()
                    PumpUntil(Function() Not form.tmrSmartLaunch.Enabled)
                    test(form)
                End Using
            End Sub)
    End Sub

    ''' <summary>Raises an event as the control itself does, through its protected On… method.</summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    ''' <summary>Asserts that the item at the index is the only checked one among the items.</summary>
    Sub OnlyChecked(ByVal items As ToolStripMenuItem(), ByVal index As Integer)
        Assert.Equal(index, Array.FindIndex(items, Function(item) item.Checked))
        Assert.Equal(1, items.Count(Function(item) item.Checked))
    End Sub

    ''' <summary>Types the text into the box and presses Enter, then waits for the page to load.</summary>
    Sub Enter(ByVal form As Form1, ByVal text As String)
        form.txbUrl.Text = text
        Raise(form.txbUrl, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        PumpUntil(Function() form.lblDocStatus.Text = "ОК!")
    End Sub

    ''' <summary>Pumps the message loop until the condition holds or five seconds have passed.</summary>
    Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim watch = Diagnostics.Stopwatch.StartNew()
        Do Until condition() OrElse watch.ElapsedMilliseconds > 5000
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function
End Module
