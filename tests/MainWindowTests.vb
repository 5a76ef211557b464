Public Class MainWindowTests

    <Theory>
    <InlineData("bootloader", "JM60 is in Bootloader Mode")>
    <InlineData("datalogger", "JM60 has Datalogger Application")>
    <InlineData("bridges", "JM60 has bridges Application")>
    <InlineData(Nothing, "JM60 EVB is not connected, does not have a valid USB firmware application, or is not in Bootloader Mode")>
    Public Sub ReportsTheFirmwareTheBoardRuns(ByVal firmware As String, ByVal status As String)
        Ui.Run(Sub()
                   Ui.Board(firmware)
                   Dim main As New Form1()
                   main.Show()
                   Assert.True(Ui.WaitFor(Function() main.txtUsbSt.Text = status), main.txtUsbSt.Text)
                   Assert.Equal(firmware IsNot Nothing, main.Timer_chkJM60.Enabled)
                   ' The 1 s alive check keeps the status.
                   Ui.Pump(1200)
                   Assert.Equal(status, main.txtUsbSt.Text)
               End Sub)
    End Sub

    <Theory>
    <InlineData("bootloader", "btnErase", "Bootloader")>
    <InlineData("datalogger", "Button6", "industrial")>
    <InlineData("datalogger", "Button2", "accelerometer")>
    <InlineData("bridges", "Button4", "bridges")>
    Public Sub EachMenuButtonOpensItsScreen(ByVal firmware As String, ByVal button As String, ByVal screen As String)
        Ui.Run(Sub()
                   Ui.Board(firmware)
                   Dim main As New Form1()
                   main.Show()
                   Ui.Pump(300)
                   CType(main.Controls(button), Button).PerformClick()
                   Assert.True(Ui.WaitFor(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = screen)))
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseFreesTheBoardAndEndsTheWindow()
        Ui.Run(Sub()
                   Ui.Board("bootloader")
                   Dim main As New Form1()
                   main.Show()
                   Assert.True(Ui.WaitFor(Function() bJM60_Working))
                   main.btnClose.PerformClick()
                   Assert.False(fnWinusbAlive())
                   Assert.False(bJM60_Working)
                   Assert.True(main.IsDisposed)
                   Assert.Contains("device freed", Ui.BoardLog())
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickHelpTogglesAndShowsEachTip()
        Ui.Run(Sub()
                   Ui.Board(Nothing)
                   Dim main As New Form1()
                   main.Show()
                   Ui.MoveOver(main.Button13)
                   Assert.True(main.txtHelp.Visible)
                   Assert.Equal("Controls quick Help is Enable. Click to Disable", main.txtHelp.Text)
                   Ui.MoveOver(main.PictureBox1)
                   Assert.False(main.txtHelp.Visible)
                   main.Button13.PerformClick()
                   Ui.MoveOver(main.Button13)
                   Assert.Equal("Controls quick Help is Disable. Click to Enable", main.txtHelp.Text)
               End Sub)
    End Sub
End Class
