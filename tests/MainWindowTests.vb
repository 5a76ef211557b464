''' <summary>
''' Checks the main window (Form1) against a board whose firmware is chosen through Ui.Board before
''' the window is made. It covers the status text, the alive-check timer, the menu buttons, Close,
''' quick help and the hidden Excel header. One test switches the firmware while the window runs by
''' freeing the device and setting JM60_FIRMWARE. The screen Theories find buttons and controls by
''' name, so one test body covers every screen.
''' </summary>
Public Class MainWindowTests

    <Theory>
    <InlineData("bootloader", "JM60 is in Bootloader Mode")>
    <InlineData("datalogger", "JM60 has Datalogger Application")>
    <InlineData("bridges", "JM60 has bridges Application")>
    <InlineData(Nothing, "JM60 EVB is not connected, does not have a valid USB firmware application, or is not in Bootloader Mode")>
    Public Sub ReportsTheFirmwareTheBoardRuns(ByVal firmware As String, ByVal status As String)
        Ui.Run(Sub()
                   Ui.Board(firmware)
                   Dim main As Form1 = Ui.MainWindow()
                   Assert.True(Ui.WaitFor(Function() main.txtUsbSt.Text = status))
                   ' The alive-check timer runs only when some firmware answered; with no board
                   ' (Nothing) it stays off.
                   Assert.Equal(firmware IsNot Nothing, Ui.Do(Function() main.Timer_chkJM60.Enabled))
                   ' The 1 s alive check keeps the status.
                   Ui.Pause(1200)
                   Assert.Equal(status, Ui.Do(Function() main.txtUsbSt.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub ABoardBackInAnotherFirmwareIsReportedAsIt()
        Ui.Run(Sub()
                   Ui.Board("bridges")
                   Dim main As Form1 = Ui.MainWindow()
                   Assert.True(Ui.WaitFor(Function() main.txtUsbSt.Text = "JM60 has bridges Application"))
                   ' Unplugged, then plugged in again in bootloader mode.
                   Ui.Do(Sub()
                             ' Freeing the device and changing the firmware variable is how this
                             ' test unplugs the board and plugs it back in.
                             usb_Free()
                             Environment.SetEnvironmentVariable("JM60_FIRMWARE", "bootloader")
                         End Sub)
                   ' bootloader_working becomes true once the board is seen again in bootloader
                   ' mode.
                   Assert.True(Ui.WaitFor(Function() bootloader_working))
                   Ui.Pause(1200)
                   Assert.Equal("JM60 is in Bootloader Mode", Ui.Do(Function() main.txtUsbSt.Text))
               End Sub)
    End Sub

    <Theory>
    <InlineData("bootloader", "btnErase", "Bootloader")>
    <InlineData("datalogger", "Button6", "industrial")>
    <InlineData("datalogger", "Button2", "accelerometer")>
    <InlineData("bridges", "Button4", "bridges")>
    Public Sub EachMenuButtonOpensItsScreen(ByVal firmware As String, ByVal button As String, ByVal screen As String)
        Ui.Run(Sub()
                   ' The button is looked up by name in the main window's Controls; CType throws
                   ' if that control is not a Button.
                   Dim opened As Form = Ui.OpenScreen(Of Form)(firmware, Function(main) CType(main.Controls(button), Button))
                   ' Each screen is identified by its form Name.
                   Assert.Equal(screen, Ui.Do(Function() opened.Name))
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseFreesTheBoardAndEndsTheWindow()
        Ui.Run(Sub()
                   Ui.Board("bootloader")
                   Dim main As Form1 = Ui.MainWindow()
                   Assert.True(Ui.WaitFor(Function() bJM60_Working))
                   Ui.Click(main.btnClose)
                   ' Once Close returns, the device is already freed, because these checks do not
                   ' wait.
                   Assert.False(fnWinusbAlive())
                   Assert.False(bJM60_Working)
                   Assert.True(Ui.Do(Function() main.IsDisposed))
                   Assert.Contains("device freed", Ui.BoardLog())
               End Sub)
    End Sub

    <Fact>
    Public Sub QuickHelpTogglesAndShowsEachTip()
        Ui.Run(Sub()
                   Ui.Board(Nothing)
                   Dim main As Form1 = Ui.MainWindow()
                   ' Quick help starts enabled. PictureBox1 has no tip, so TipOver gives Nothing.
                   Assert.Equal("Controls quick Help is Enable. Click to Disable", Ui.TipOver(main.Button13, main.txtHelp))
                   Assert.Null(Ui.TipOver(main.PictureBox1, main.txtHelp))
                   Ui.Click(main.Button13)
                   Assert.Equal("Controls quick Help is Disable. Click to Enable", Ui.TipOver(main.Button13, main.txtHelp))
               End Sub)
    End Sub

    <Theory>
    <InlineData("bootloader", "btnErase", "Click to Close Bootloader")>
    <InlineData("datalogger", "Button6", "Click to Close Data Acquisition")>
    <InlineData("datalogger", "Button2", "Click to Close Accelerometer")>
    <InlineData("bridges", "Button4", "Click to Close Bridges")>
    Public Sub QuickHelpWorksOnEachScreen(ByVal firmware As String, ByVal button As String, ByVal closeTip As String)
        Ui.Run(Sub()
                   Dim screen As Form = Ui.OpenScreen(Of Form)(firmware, Function(main) CType(main.Controls(button), Button))
                   ' Controls are looked up on the form's thread through Ui.Do.
                   Dim find = Function(name As String) Ui.Do(Function() screen.Controls(name))
                   Dim tip As Label = CType(find("txtHelp"), Label)
                   Assert.Equal(closeTip, Ui.TipOver(find("btnClose"), tip))
                   Ui.Click(CType(find("Button13"), Button))
                   ' Turning help off on a screen changes the Button13 tip there, the same way it
                   ' does on the main window.
                   Assert.Equal("Controls quick Help is Disable. Click to Enable", Ui.TipOver(find("Button13"), tip))
               End Sub)
    End Sub

    <Fact>
    Public Sub HiddenButton3WritesTheHeaderToExcel()
        Ui.Run(Sub()
                   Ui.Board(Nothing)
                   Dim main As Form1 = Ui.MainWindow()
                   Ui.Raise(main.Button3, "Click", EventArgs.Empty)
                   ' Empty entries are dropped, and each header line keeps its leading tabs.
                   Assert.Equal({"JM60 Datalogger Application", vbTab & "Sample Rate: ", vbTab & vbTab & "Start Capture Time:", "End Capture Time:", vbTab & vbTab & "Total Capture time: 00:00:00", vbTab & vbTab & vbTab & "Samples Number: "},
                                Ui.Printed().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
               End Sub)
    End Sub
End Class
