''' <summary>
''' Opens the accelerometer screen from the main window's Button2 against the simulated datalogger
''' board, and checks it through the board's log and the screen's controls. The expected set-up is
''' stop, then configure, then start. The configuration is 0x0B on channels 0-7, which enables
''' channels 0, 1 and 3, at 8 bits and rate index 15. The bar width and the red, green and blue
''' traces must then follow the samples, and closing the screen must send ADC stop as the last
''' command.
''' </summary>
Public Class AccelerometerTests

    Private Shared Function Open() As accelerometer
        Return Ui.OpenScreen(Of accelerometer)("datalogger", Function(main) main.Button2)
    End Function

    <Fact>
    Public Sub BarsTracesAndDrawingFollowTheSamples()
        Ui.Run(Sub()
                   Dim screen As accelerometer = Open()
                   Assert.Matches("ADC stop\s+JM60: ADC config: channels 8-13 0x00, channels 0-7 0x0B, precision 0 \(8 bits\), rate index 15[^\n]*\s+JM60: ADC start", Ui.BoardLog())
                   Dim widths As New HashSet(Of Integer)
                   ' Five distinct widths show that the bar keeps moving with new samples rather
                   ' than being set once.
                   Assert.True(Ui.WaitFor(Function() widths.Add(screen.yBar.Width) AndAlso widths.Count >= 5))
                   ' A reading near full scale fills nearly the whole bar.
                   Dim full As Integer = Ui.Field(Of Integer)(screen, "yBarMax")
                   Assert.True(Ui.WaitFor(Function() screen.yBar.Width > full * 0.9))
                   ' More than 20 pixels of a colour counts as a drawn trace in that group box.
                   Assert.True(Ui.WaitFor(Function() {Color.Red, Color.Green, Color.Blue}.All(Function(c) Ui.Pixels(screen.GroupBox4, c) > 20)))
                   Assert.True(Ui.Pixels(screen.groupbox5, Color.Green) > 20)
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseStopsTheAdc()
        Ui.Run(Sub()
                   Dim screen As accelerometer = Open()
                   Assert.True(Ui.WaitFor(Function() Ui.BoardLog().Contains("ADC start")))
                   Ui.Click(screen.btnClose)
                   Assert.True(Ui.Do(Function() screen.IsDisposed))
                   Assert.EndsWith("ADC stop", Ui.BoardLog().TrimEnd())
               End Sub)
    End Sub
End Class
