Public Class SnifferTests

    ''' <summary>
    ''' Writes c:\eltevel.txt (under Mono, c:/eltevel.txt below the working folder): edges every
    ''' 1000 ticks, from 1000 to 10000, or these counts, and opens Sniffer from the main window's
    ''' hidden Button1.
    ''' </summary>
    Private Shared Function Open(Optional ByVal counts() As Integer = Nothing) As Sniffer
        Dim folder As String = IO.Path.Combine(Environment.CurrentDirectory, "c:")
        IO.Directory.CreateDirectory(folder)
        If counts Is Nothing Then counts = Enumerable.Range(1, 10).Select(Function(i) i * 20000).ToArray()
        IO.File.WriteAllLines(IO.Path.Combine(folder, "eltevel.txt"), Enumerable.Range(1, counts.Length).Select(Function(i) (i Mod 2) & vbTab & counts(i - 1)))
        Dim screen As Sniffer = Ui.OpenScreen(Of Sniffer)(Nothing, Function(main) main.Button1)
        Ui.Click(screen.Button2)
        Return screen
    End Function

    ''' <summary>Drags the mouse across GroupBox1 at this height, between these fractions of its width.</summary>
    Private Shared Sub Drag(ByVal screen As Sniffer, ByVal y As Integer, ByVal fromX As Double, ByVal toX As Double, ByVal release As Boolean)
        Dim width As Integer = Ui.Do(Function() screen.GroupBox1.Width)
        Dim at = Function(x As Double) New MouseEventArgs(MouseButtons.Left, 1, CInt(x * width), y, 0)
        Ui.Raise(screen.GroupBox1, "MouseMove", at(fromX))
        Ui.Raise(screen.GroupBox1, "MouseDown", at(fromX))
        Ui.Raise(screen.GroupBox1, "MouseMove", at(toX))
        If release Then Ui.Raise(screen.GroupBox1, "MouseUp", at(toX))
    End Sub

    <Fact>
    Public Sub LoadsTheLevelsAndDrawsThem()
        Ui.Run(Sub()
                   Dim screen As Sniffer = Open()
                   Assert.True(Ui.Pixels(screen.GroupBox1, Color.Green) > 100)
                   ' The smallest gap, 1000 ticks, as a rate.
                   Assert.Equal("1000", Ui.Do(Function() screen.Label1.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheRateReadsAFractionalGapUnderADecimalComma()
        Ui.Run(Sub()
                   ' What the forms do for the test runs in the test's culture.
                   Dim before As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                   Try
                       ' The smallest gap is 2.5 ticks.
                       Dim screen As Sniffer = Open({20000, 20200, 20250, 20400})
                       Assert.Equal("400000", Ui.Do(Function() screen.Label1.Text))
                   Finally
                       Threading.Thread.CurrentThread.CurrentCulture = before
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyFileDrawsNothing()
        Ui.Run(Sub()
                   Dim screen As Sniffer = Open({})
                   Assert.Equal(0, Ui.Pixels(screen.GroupBox1, Color.Green))
               End Sub)
    End Sub

    <Fact>
    Public Sub DragInTheTopBandZoomsIntoTheLowerBox()
        Ui.Run(Sub()
                   Dim screen As Sniffer = Open()
                   ' A click without a drag has no span to zoom into.
                   Drag(screen, 30, 0.4, 0.4, True)
                   Assert.Equal(0, Ui.Pixels(screen.GroupBox2, Color.GreenYellow))
                   Drag(screen, 30, 0.25, 0.55, True)
                   Assert.True(Ui.Pixels(screen.GroupBox2, Color.GreenYellow) > 100)
               End Sub)
    End Sub

    <Fact>
    Public Sub DragInTheBottomBandMeasuresBetweenEdges()
        Ui.Run(Sub()
                   Dim screen As Sniffer = Open()
                   Drag(screen, 200, 0.55, 0.25, False)
                   Assert.Equal({"3ms", "True"}, Ui.Do(Function() {screen.lbltime.Text, screen.lbltime.Visible.ToString()}))
               End Sub)
    End Sub
End Class
