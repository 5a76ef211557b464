Public Class AccelerometerTests

    Private Shared Function Open() As accelerometer
        Ui.Board("datalogger")
        Dim main As Form1 = Ui.MainWindow()
        Assert.True(Ui.WaitFor(Function() datalogger_working))
        Ui.Click(main.Button2)
        Return Ui.Screen(Of accelerometer)()
    End Function

    ''' <summary>Counts the pixels of this colour that the panel shows on the screen.</summary>
    Private Shared Function Pixels(ByVal panel As Control, ByVal colour As Color) As Integer
        Return Ui.Do(Function()
                         Dim area As Rectangle = panel.RectangleToScreen(panel.ClientRectangle)
                         Using shot As New Bitmap(area.Width, area.Height)
                             Using g As Graphics = Graphics.FromImage(shot)
                                 g.CopyFromScreen(area.Location, Point.Empty, area.Size)
                             End Using
                             Return Enumerable.Range(0, area.Width * area.Height).Count(Function(p) shot.GetPixel(p Mod area.Width, p \ area.Width).ToArgb() = colour.ToArgb())
                         End Using
                     End Function)
    End Function

    <Fact>
    Public Sub BarsTracesAndDrawingFollowTheSamples()
        Ui.Run(Sub()
                   Dim screen As accelerometer = Open()
                   Assert.Matches("ADC stop\s+JM60: ADC config: channels 8-13 0x00, channels 0-7 0x0B, precision 0 \(8 bits\), rate index 15[^\n]*\s+JM60: ADC start", Ui.BoardLog())
                   Dim widths As New HashSet(Of Integer)
                   Assert.True(Ui.WaitFor(Function() widths.Add(screen.yBar.Width) AndAlso widths.Count >= 5))
                   Assert.True(Ui.WaitFor(Function() {Color.Red, Color.Green, Color.Blue}.All(Function(c) Pixels(screen.GroupBox4, c) > 20)))
                   Assert.True(Pixels(screen.groupbox5, Color.Green) > 20)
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
