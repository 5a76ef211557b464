''' <summary>
''' Runs each test the way a user meets the program: the forms live on a thread of their own that
''' runs the message loop (with the program's own loops inside it), while the test, like a user,
''' acts on them from outside and waits for what they show. The board is the stand-in, with the
''' firmware the test asks for.
''' </summary>
Module Ui
    Private ReadOnly logLock As New Object
    Private log As New IO.StringWriter()
    Private output As New IO.StringWriter()
    Private marshal As Control
    Private failure As Exception

    ''' <summary>Starts, once, the thread that runs the forms' message loop for every test.</summary>
    Private Sub StartLoop()
        If marshal IsNot Nothing Then Return
        Dim ready As New Threading.ManualResetEvent(False)
        Dim loopThread As New Threading.Thread(
            Sub()
                Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                marshal = New Control()
                marshal.CreateControl()
                ready.Set()
                Do
                    Try
                        Application.Run()
                    Catch ex As Exception
                        failure = ex
                    End Try
                Loop
            End Sub)
        loopThread.IsBackground = True
        loopThread.SetApartmentState(Threading.ApartmentState.STA)
        loopThread.Start()
        ready.WaitOne()
    End Sub

    Sub Run(ByVal body As Action)
        StartLoop()
        failure = Nothing
        Try
            body()
        Finally
            ' Each screen is closed as the user closes it, which also ends its acquisition loop.
            [Do](Sub()
                     For Each open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot Form1).ToList()
                         Dim close() As Control = open.Controls.Find("btnClose", False)
                         If close.Length > 0 Then InvokeOn(close(0), "Click", EventArgs.Empty)
                     Next
                 End Sub)
            Pause(300)
            [Do](Sub()
                     For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                         open.Dispose()
                     Next
                 End Sub)
        End Try
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Does this on the forms' thread, as a click or a keystroke would, and waits for it.</summary>
    Function [Do](Of T)(ByVal action As Func(Of T)) As T
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        If Not marshal.InvokeRequired Then Return action()
        Dim pending As IAsyncResult = marshal.BeginInvoke(action)
        If Not pending.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("the forms did not answer (a message box?)")
        Return CType(marshal.EndInvoke(pending), T)
    End Function

    Sub [Do](ByVal action As Action)
        [Do](Function()
                 action()
                 Return True
             End Function)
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
            output = New IO.StringWriter()
            Console.SetError(IO.TextWriter.Synchronized(log))
            Console.SetOut(IO.TextWriter.Synchronized(output))
        End SyncLock
    End Sub

    ''' <summary>What the board stand-in has logged since Board.</summary>
    Function BoardLog() As String
        SyncLock logLock
            Return log.ToString()
        End SyncLock
    End Function

    ''' <summary>What the program has printed since Board (the Excel stand-in prints its sheets).</summary>
    Function Printed() As String
        SyncLock logLock
            Return output.ToString()
        End SyncLock
    End Function

    ''' <summary>Starts the main window.</summary>
    Function MainWindow() As Form1
        Return [Do](Function()
                        Dim main As New Form1()
                        main.Show()
                        Return main
                    End Function)
    End Function

    ''' <summary>Starts the program with this board and, once the main window has found it, opens a screen with one of its buttons.</summary>
    Function OpenScreen(Of T As Form)(ByVal firmware As String, ByVal button As Func(Of Form1, Button)) As T
        Board(firmware)
        Dim main As Form1 = MainWindow()
        If firmware IsNot Nothing Then Assert.True(WaitFor(Function() bJM60_Working))
        Raise(button(main), "Click", EventArgs.Empty)
        Return Screen(Of T)()
    End Function

    ''' <summary>The screen of this kind opened last, moved to the top left corner where it is all in view.</summary>
    Function Screen(Of T As Form)() As T
        Return [Do](Function()
                        Dim found As T = Application.OpenForms.OfType(Of T)().Last()
                        found.Location = Point.Empty
                        Return found
                    End Function)
    End Function

    ''' <summary>Counts the pixels of this colour that the control shows on the screen.</summary>
    Function Pixels(ByVal target As Control, ByVal colour As Color) As Integer
        Return [Do](Function()
                        Dim area As Rectangle = target.RectangleToScreen(target.ClientRectangle)
                        Using shot As New Bitmap(area.Width, area.Height)
                            Using g As Graphics = Graphics.FromImage(shot)
                                g.CopyFromScreen(area.Location, Point.Empty, area.Size)
                            End Using
                            Return Enumerable.Range(0, area.Width * area.Height).Count(Function(p) shot.GetPixel(p Mod area.Width, p \ area.Width).ToArgb() = colour.ToArgb())
                        End Using
                    End Function)
    End Function

    ''' <summary>A private field of a form, such as the button arrays it builds at load.</summary>
    Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return CType(owner.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(owner), T)
    End Function

    ''' <summary>Waits until the condition, checked on the forms' thread, holds or the time is up.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 5000) As Boolean
        Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Do
            If [Do](condition) Then Return True
            Threading.Thread.Sleep(10)
        Loop While clock.ElapsedMilliseconds < milliseconds
        Return [Do](condition)
    End Function

    Sub Pause(ByVal milliseconds As Integer)
        Threading.Thread.Sleep(milliseconds)
    End Sub

    ''' <summary>Raises a control's protected On... event method, as the user's mouse or keys would.</summary>
    Sub Raise(ByVal target As Control, ByVal eventName As String, ByVal args As EventArgs)
        [Do](Sub() InvokeOn(target, eventName, args))
    End Sub

    Private Sub InvokeOn(ByVal target As Control, ByVal eventName As String, ByVal args As EventArgs)
        Dim method As Reflection.MethodInfo = GetType(Control).GetMethod("On" & eventName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing)
        method.Invoke(target, {args})
    End Sub

    ''' <summary>Moves the mouse over the control and reads the quick-help tip it shows (Nothing: no tip).</summary>
    Function TipOver(ByVal target As Control, ByVal tip As Label) As String
        Return [Do](Function()
                        InvokeOn(target, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 2, 2, 0))
                        Return If(tip.Visible, tip.Text, Nothing)
                    End Function)
    End Function

    Sub Click(ByVal target As Button)
        [Do](Sub() target.PerformClick())
    End Sub

    Sub TypeEnter(ByVal target As Control)
        Raise(target, "KeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub
End Module
