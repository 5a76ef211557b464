''' <summary>
''' Runs each test the way the program runs: on a thread of its own with its forms, pumping the
''' window messages so the forms' timers tick, against the board stand-in with the firmware asked for.
''' </summary>
Module Ui
    Private ReadOnly logLock As New Object
    Private log As New IO.StringWriter()

    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Threading.Thread(
            Sub()
                Try
                    Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        open.Dispose()
                    Next
                End Try
            End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
        If Not worker.Join(120000) Then Throw New TimeoutException("the forms did not return (a message box?)")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Connects a fresh board with this firmware (Nothing: no board) to a program that has just started.</summary>
    Sub Board(ByVal firmware As String)
        usb_Free()
        Environment.SetEnvironmentVariable("JM60_FIRMWARE", Nothing)
        usb_open_device(Nothing)
        Environment.SetEnvironmentVariable("JM60_FIRMWARE", firmware)
        bJM60_Working = False
        bootloader_working = False
        datalogger_working = False
        bridge_working = False
        bWindowsBussy = False
        bgADC_started = False
        SyncLock logLock
            log = New IO.StringWriter()
            Console.SetError(log)
        End SyncLock
    End Sub

    ''' <summary>What the board stand-in has logged since Board.</summary>
    Function BoardLog() As String
        SyncLock logLock
            Return log.ToString()
        End SyncLock
    End Function

    ''' <summary>Pumps messages until the condition holds or the time is up; returns the condition.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 5000) As Boolean
        Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(5)
        Loop While clock.ElapsedMilliseconds < milliseconds
        Return condition()
    End Function

    ''' <summary>Pumps messages for a while.</summary>
    Sub Pump(ByVal milliseconds As Integer)
        WaitFor(Function() False, milliseconds)
    End Sub

    ''' <summary>Raises a control's protected On... event method, as the user's mouse or keys would.</summary>
    Sub Raise(ByVal target As Control, ByVal eventName As String, ByVal args As EventArgs)
        Dim method As Reflection.MethodInfo = GetType(Control).GetMethod("On" & eventName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing)
        method.Invoke(target, {args})
    End Sub

    Sub MoveOver(ByVal target As Control)
        Raise(target, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 2, 2, 0))
    End Sub

    Sub TypeEnter(ByVal target As Control)
        Raise(target, "KeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub
End Module
